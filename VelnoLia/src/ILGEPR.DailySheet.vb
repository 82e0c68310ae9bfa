Partial Public Class ILGEPR
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one report page on sheet 쉬트번호 of 출력폼.fp from the figures already held in 마감, then
    ''' appends optional sections below it in a fixed order: summary block, 자금일보 block, cash-book
    ''' copy, staff sales, customer totals, voucher list. Every later section adds rows at
    ''' S.RowCount, so moving a block changes where it lands on the page. Sheets.Add appends the
    ''' clone at the end of the collection, so 쉬트번호 must be the index that clone receives, or the
    ''' writes go to another sheet.
    ''' </summary>
    Private Sub 일계표작성(ByVal 연결 As System.Data.OleDb.OleDbConnection, ByVal 쉬트번호 As Integer, ByVal 출력폼 As frmPRINT, ByVal 마감 As ILMAGAM)
        ' Slots 1 to 10 hold the running column totals of the customer section, one per value
        ' column 2 to 11. Slot 0 is never used.
        Dim 자금집계(10) As Decimal
        Dim Y, NY, I2, I As Integer
        Dim RowCnt As Integer
        Dim 내용, 적요 As String, ID, 관리코드ID, 관리코드 As Integer
        Dim 부가세, 공급가, 단가, 수량1 As Decimal, CPS As Integer
        Dim 단위ID, 라인ID As Integer
        Dim 순수당 As Integer
        Dim PrnStr2 As String
        Dim AL As Object

        출력폼.spFIELD = New String(-1, -1) {}
        ' The full-summary layout uses the myFps template. Every other case, including the brief
        ' summary and pages with no summary, uses myFps2, whose cells are addressed at different
        ' row and column positions below.
        If Me.ck집계정상.Checked = True Then
            출력폼.fp.Sheets.Add(fpUTIL.fpClone(Me.myFps))
        Else
            출력폼.fp.Sheets.Add(fpUTIL.fpClone(Me.myFps2))
        End If
        ' S is the only handle used for writing. Every cell written below goes to the sheet just
        ' added.
        Dim S As FarPoint.Win.Spread.SheetView = 출력폼.fp.Sheets(쉬트번호)
        ' The work date names the sheet. The title parts go to 출력폼.a복수쉬트Title, one entry per call,
        ' so that list stays in step with the order of the sheets.
        S.SheetName = 마감.WORKDATE
        출력폼.a복수쉬트Title.Add(New String() {"일 계 표(", util.YEAR4(마감.WORKDATE) & "년 " & util.YOIL(util.CTOD(마감.WORKDATE), False) & ")", "", ""})
        ' Counted once per page built, whichever sections end up on it.
        config.Page += 1
        ' And binds tighter than Or, so this reads as "rd자금출납부 checked, or neither summary box
        ' checked". In those cases the template rows are dropped and the first section starts at
        ' row 0. For example, with rd자금출납부 off and only ck집계정상 on, the test is False and the
        ' template rows stay for the summary below.
        If Me.rd자금출납부.Checked = True Or Me.ck집계약식.Checked = False And Me.ck집계정상.Checked = False Then S.RowCount = 0

        ' The brief layout fills five value columns (2, 4, 6, 8, 10) in each of rows 0 to 7 of the
        ' myFps2 template. Row 7 is only used when estimate and order printing is on.
        If rd일계표.Checked = True And Me.ck집계약식.Checked = True Then  '( 일계표
            S.Cells(0, 2).Text = util.TRG(마감.MIWOL1, xxPICGUM)
            S.Cells(0, 4).Text = util.TRG(마감.MPANGUM, xxPICGUM)
            S.Cells(0, 6).Text = util.TRG(마감.MIBGOGUM, xxPICGUM)
            ' 손익구분 of 0 or 1 takes profit from MBONSA_IG + MJISA_IG, and anything higher takes
            ' SONIG(5). The test at row 4 below checks for exactly 2 instead, so a value above 2
            ' uses SONIG(5) here but the MBONSA_IG formula there.
            If 손익구분 <= 1 Then
                S.Cells(0, 8).Text = util.TRG(마감.MBONSA_IG + 마감.MJISA_IG, xxPICGUM)
            Else
                S.Cells(0, 8).Text = util.TRG(마감.SONIG(5), xxPICGUM)
            End If
            S.Cells(0, 10).Text = util.TRG(마감.MIWOL2, xxPICGUM)

            S.Cells(1, 2).Text = util.TRG(마감.MJAN, xxPICGUM)
            S.Cells(1, 4).Text = util.TRG(마감.PANARR(2), xxPICGUM)
            S.Cells(1, 6).Text = util.TRG(마감.IBGOARR(2), xxPICGUM)
            ' Sum of GYARR(1) to GYARR(3). Row 3 below shows GYARR(1) + GYARR(3) and row 2 shows
            ' GYARR(2) alone, so those two cells together equal this one.
            S.Cells(1, 8).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(2) + 마감.GYARR(3), xxPICGUM)
            S.Cells(1, 10).Text = ""

            S.Cells(2, 2).Text = util.TRG(마감.PANARR(1), xxPICGUM)
            S.Cells(2, 4).Text = util.TRG(마감.PANARR(1), xxPICGUM)
            S.Cells(2, 6).Text = util.TRG(마감.IBGOARR(1), xxPICGUM)
            S.Cells(2, 8).Text = util.TRG(마감.GYARR(2), xxPICGUM)
            S.Cells(2, 10).Text = util.TRG(마감.M금월매출누계, xxPICGUM)

            S.Cells(3, 2).Text = util.TRG(마감.IBGOARR(1), xxPICGUM)
            S.Cells(3, 4).Text = util.TRG(마감.PANARR(4), xxPICGUM)
            S.Cells(3, 6).Text = util.TRG(마감.IBGOARR(3), xxPICGUM)
            S.Cells(3, 8).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(3), xxPICGUM)
            S.Cells(3, 10).Text = util.TRG(마감.M금월매입누계, xxPICGUM)

            S.Cells(4, 2).Text = util.TRG(마감.GYARR(2), xxPICGUM)
            S.Cells(4, 4).Text = util.TRG(마감.PANARR(6), xxPICGUM)           '이월이익금(자본금정리)
            S.Cells(4, 6).Text = util.TRG(마감.IBGOARR(4), xxPICGUM)
            If 손익구분 = 2 Then
                ' Example: SONIG(5) = 500,000, GYARR(1) = 100,000 and GYARR(2) = 50,000 give
                ' 350,000. GYARR(3) is not subtracted in this branch.
                S.Cells(4, 8).Text = util.TRG(마감.SONIG(5) - 마감.GYARR(1) - 마감.GYARR(2), xxPICGUM)
            Else
                ' Example: 300,000 + 200,000 − 100,000 − 50,000 − 30,000 = 320,000. M경상손익계 is
                ' added on top only when the setting "경상손익계에이월금포함" under "일계표" reads 0; otherwise
                ' util.DecIF contributes 0.
                S.Cells(4, 8).Text = util.TRG(마감.MBONSA_IG + 마감.MJISA_IG - 마감.GYARR(1) - 마감.GYARR(2) - _
                   마감.GYARR(3) + util.DecIF(util.cfg숫자("경상손익계에이월금포함", "일계표", "") = 0, 마감.M경상손익계, 0), xxPICGUM)
            End If
            S.Cells(4, 10).Text = util.TRG(마감.M금월이익누계, xxPICGUM)

            S.Cells(5, 2).Text = util.TRG(마감.GMARR(1), xxPICGUM)
            ' Quantities go through util.TRA with xxPICEA, while money values use util.TRG with
            ' xxPICGUM. Keep that pairing when adding cells.
            S.Cells(5, 4).Text = util.TRA(마감.MPANEA, xxPICEA)
            S.Cells(5, 6).Text = util.TRA(마감.MIBGOEA, xxPICEA)
            S.Cells(5, 8).Text = ""
            S.Cells(5, 10).Text = util.TRG(마감.M금월경비누계, xxPICGUM)

            S.Cells(6, 2).Text = util.TRG(마감.GMARR(3), xxPICGUM)
            S.Cells(6, 4).Text = util.TRG(마감.GMARR(2), xxPICGUM)
            S.Cells(6, 6).Text = util.TRG(마감.GMARR(4), xxPICGUM)
            S.Cells(6, 8).Text = util.TRG(마감.M경상손익계, xxPICGUM)
            ' The month-to-date figure is M금월이익누계 − M금월경비누계. M금월경상손익누계 is added only when the
            ' setting "경상손익이월금포함" reads 0, which is a different key from the one used for row 4.
            ' Example: 2,000,000 − 600,000 = 1,400,000 before any carry-over.
            S.Cells(6, 10).Text = util.TRG(마감.M금월이익누계 - 마감.M금월경비누계 + util.DecIF(util.cfg숫자("경상손익이월금포함", "일계표", "") = 0, 마감.M금월경상손익누계, 0), xxPICGUM)
            ' Row 7 exists in the template but is shown only when this box is checked. Otherwise
            ' it is hidden, not removed.
            If Me.ck견적발수주인쇄.Checked = True Then
                S.Rows(7).Visible = True
                S.Cells(7, 2).Text = util.TRG(마감.견적발수주ARR(1), xxPICGUM)   '//견적금액누계
                S.Cells(7, 4).Text = util.TRG(마감.견적발수주ARR(2), xxPICGUM)   '//수주금액누계
                S.Cells(7, 6).Text = util.TRG(마감.견적발수주ARR(3), xxPICGUM)    '//발주금액누계
                ' This replaces the RowFilter of the shared dv전표 view. The voucher list below sets
                ' its own filter before reading, so this one does not carry over into that
                ' section.
                dv전표.RowFilter = "작성일 <= 'AA' AND ID >= " & 13 & " AND ID <= " & 21
                마감.M금월수주누계 = 0 : 마감.M금월발주누계 = 0
                ' Only rows with ID 21 or 13 contribute; other IDs passing the filter are skipped.
                ' The results are written back into 마감.M금월수주누계 and M금월발주누계, which are zeroed just
                ' before, so 마감 holds these recomputed values after the call.
                For I = 0 To dv전표.Count - 1
                    ID = CInt(dv전표(I)("ID"))
                    공급가 = CDec(dv전표(I)("공급가"))
                    If ID = 21 Then          '수주금액누계
                        마감.M금월수주누계 += 공급가
                    ElseIf ID = 13 Then     '발주금액누계
                        마감.M금월발주누계 += 공급가
                    End If
                Next
                S.Cells(7, 8).Text = util.TRG((마감.M금월수주누계), xxPICGUM)
                S.Cells(7, 10).Text = util.TRG((마감.M금월발주누계), xxPICGUM)
            Else
                S.Rows(7).Visible = False
            End If
        End If
        ' The full layout on the myFps template puts carried-in amounts and month totals in row 1,
        ' sales and purchase amounts in row 3 and quantities in row 4. Branch figures go in rows 6
        ' and 7, profit in rows 9 to 11, and cash and stock in row 13.
        If rd일계표.Checked = True And Me.ck집계정상.Checked = True Then  '( 일계표
            S.Cells(1, 0).Text = util.TRG(마감.MIWOL1, xxPICGUM)
            S.Cells(1, 1).Text = util.TRG(마감.MJAN, xxPICGUM)
            S.Cells(1, 2).Text = util.TRG(마감.PANARR(1), xxPICGUM)
            S.Cells(1, 3).Text = util.TRG(마감.IBGOARR(1), xxPICGUM)
            S.Cells(1, 4).Text = util.TRG(마감.GYARR(2), xxPICGUM)

            S.Cells(1, 5).Text = util.TRG(마감.GMARR(1), xxPICGUM)
            S.Cells(1, 6).Text = util.TRG(마감.GMARR(3), xxPICGUM)
            S.Cells(1, 7).Text = util.TRG(마감.MIWOL2, xxPICGUM)
            S.Cells(1, 8).Text = util.TRG(마감.M금월매입누계, xxPICGUM)
            S.Cells(1, 9).Text = util.TRG(마감.M금월매출누계, xxPICGUM)

            ' Net sales are PANARR(1) + PANARR(2) − PANARR(4), shown beside their three parts in
            ' columns 1 to 3. Example: 1,000,000 + 200,000 − 50,000 = 1,150,000.
            S.Cells(3, 0).Text = util.TRG(마감.PANARR(1) + 마감.PANARR(2) - 마감.PANARR(4), xxPICGUM)

            S.Cells(3, 1).Text = util.TRG(마감.PANARR(1), xxPICGUM)
            S.Cells(3, 2).Text = util.TRG(마감.PANARR(2), xxPICGUM)
            S.Cells(3, 3).Text = util.TRG(마감.PANARR(4), xxPICGUM)
            S.Cells(3, 4).Text = util.TRG(마감.MPANGUM, xxPICGUM)
            S.Cells(3, 5).Text = util.TRG(마감.MIBGOGUM, xxPICGUM)
            S.Cells(3, 6).Text = util.TRG(마감.IBGOARR(1), xxPICGUM)
            S.Cells(3, 7).Text = util.TRG(마감.IBGOARR(2), xxPICGUM)
            S.Cells(3, 8).Text = util.TRG(마감.IBGOARR(3), xxPICGUM)
            S.Cells(3, 9).Text = util.TRG(마감.M금월이익누계, xxPICGUM)

            ' This is the same net formula as row 3, applied to the EAARR quantities with the same
            ' indices 1, 2 and 4.
            S.Cells(4, 0).Text = util.TRA(마감.EAARR(1) + 마감.EAARR(2) - 마감.EAARR(4), xxPICEA)
            S.Cells(4, 1).Text = util.TRA(마감.EAARR(1), xxPICEA)
            S.Cells(4, 2).Text = util.TRA(마감.EAARR(2), xxPICEA)
            S.Cells(4, 3).Text = util.TRA(마감.EAARR(4), xxPICEA)
            S.Cells(4, 4).Text = util.TRA(마감.MPANEA, xxPICEA)
            S.Cells(4, 5).Text = util.TRA(마감.MIBGOEA, xxPICEA)
            S.Cells(4, 6).Text = util.TRA(마감.EAARR(6), xxPICEA)
            S.Cells(4, 7).Text = util.TRA(마감.EAARR(7), xxPICEA)
            S.Cells(4, 8).Text = util.TRA(마감.EAARR(8), xxPICEA)
            S.Cells(4, 9).Text = ""

            ' Branch detail is printed only when svFJIJOM is 1. Otherwise the branch cells in
            ' columns 0 to 4, 6 and 8 of rows 5 to 7 are blanked. Columns 5, 7 and 9 of rows 6 and
            ' 7 are written after this If, so they appear in both cases.
            If svFJIJOM = 1 Then
                ' Column 3 shows PANARR(7) − PANARR(8) as one figure, so column 0 always equals
                ' column 1 − column 2 + column 3. Example: 400,000 − 20,000 + (30,000 − 10,000) =
                ' 400,000.
                S.Cells(6, 0).Text = util.TRG(마감.PANARR(3) - 마감.PANARR(5) + 마감.PANARR(7) - 마감.PANARR(8), xxPICGUM)
                S.Cells(6, 1).Text = util.TRG(마감.PANARR(3), xxPICGUM)
                S.Cells(6, 2).Text = util.TRG(마감.PANARR(5), xxPICGUM)
                S.Cells(6, 3).Text = util.TRG(마감.PANARR(7) - 마감.PANARR(8), xxPICGUM)

                S.Cells(6, 4).Text = util.TRG(마감.IOARR(1), xxPICGUM)
                S.Cells(6, 6).Text = util.TRG(마감.IOARR(2), xxPICGUM)
                S.Cells(6, 8).Text = util.TRG(마감.IOARR(4), xxPICGUM)
                S.Cells(7, 0).Text = util.TRA(마감.EAARR(3) - 마감.EAARR(5) + 마감.EAARR(15) - 마감.EAARR(16), xxPICEA)
                S.Cells(7, 1).Text = util.TRA(마감.EAARR(3), xxPICEA)
                S.Cells(7, 2).Text = util.TRA(마감.EAARR(5), xxPICEA)
                S.Cells(7, 3).Text = util.TRA(마감.EAARR(15) - 마감.EAARR(16), xxPICEA)
                S.Cells(7, 4).Text = util.TRA(마감.EAARR(9), xxPICEA)
                S.Cells(7, 6).Text = util.TRA(마감.EAARR(10), xxPICEA)
                S.Cells(7, 8).Text = util.TRA(마감.EAARR(12), xxPICEA)
            Else
                ' This is the four-index range form (row1, col1, row2, col2), so it blanks a block
                ' of cells rather than one cell. Row 5 is included.
                S.Cells(5, 0, 7, 4).Text = ""
                S.Cells(5, 6, 7, 6).Text = ""
                S.Cells(5, 8, 7, 8).Text = ""
            End If


            ' Column 5 is the total of IOARR(2), IOARR(3) and IOARR(4). Columns 6 and 8 show
            ' IOARR(2) and IOARR(4) only in the branch case above, while column 7 always shows
            ' IOARR(3).
            S.Cells(6, 5).Text = util.TRG(마감.IOARR(2) + 마감.IOARR(3) + 마감.IOARR(4), xxPICGUM)
            S.Cells(6, 7).Text = util.TRG(마감.IOARR(3), xxPICGUM)
            S.Cells(6, 9).Text = util.TRG(마감.M금월경비누계, xxPICGUM)
            S.Cells(7, 5).Text = util.TRA(마감.EAARR(10) + 마감.EAARR(11) + 마감.EAARR(12), xxPICEA)
            S.Cells(7, 7).Text = util.TRA(마감.EAARR(11), xxPICEA)
            S.Cells(7, 9).Text = ""

            ' This follows the same 손익구분 split as the brief layout. Row 9 columns 0 to 4 show
            ' either MBONSA_IG with IYARR(1), IYARR(2) and IYARR(4), or SONIG(1) to SONIG(5).
            If 손익구분 <= 1 Then
                S.Cells(9, 0).Text = util.TRG(마감.MBONSA_IG, xxPICGUM)
                S.Cells(9, 1).Text = util.TRG(마감.IYARR(1), xxPICGUM)
                S.Cells(9, 2).Text = util.TRG(마감.IYARR(2), xxPICGUM)
                S.Cells(9, 3).Text = util.TRG(마감.IYARR(4), xxPICGUM)
                S.Cells(9, 4).Text = util.TRG(마감.MBONSA_IG + 마감.MJISA_IG, xxPICGUM)
            Else
                S.Cells(9, 0).Text = util.TRG(마감.SONIG(1), xxPICGUM)
                S.Cells(9, 1).Text = util.TRG(마감.SONIG(2), xxPICGUM)
                S.Cells(9, 2).Text = util.TRG(마감.SONIG(3), xxPICGUM)
                S.Cells(9, 3).Text = util.TRG(마감.SONIG(4), xxPICGUM)
                S.Cells(9, 4).Text = util.TRG(마감.SONIG(5), xxPICGUM)
            End If
            S.Cells(9, 5).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(2), xxPICGUM)
            S.Cells(9, 6).Text = util.TRG(마감.GYARR(2), xxPICGUM)
            S.Cells(9, 7).Text = util.TRG(마감.GYARR(1), xxPICGUM)
            S.Cells(9, 8).Text = util.TRG(마감.GYARR(3), xxPICGUM)
            S.Cells(9, 9).Text = util.TRG(마감.M금월이익누계 - 마감.M금월경비누계 + _
                util.DecIF(util.cfg숫자("경상손익이월금포함", "일계표", "") = 0, 마감.M금월경상손익누계, 0), xxPICGUM)
            ' For 손익구분 = 2 the template cell at row 10 column 4 is blanked. Row 11 column 4 is
            ' then filled by the Else branch below.
            If 손익구분 = 2 Then S.Cells(10, 4).Text = ""
            ' Row 11 columns 0 to 3 carry branch profit only when both conditions hold. Otherwise
            ' rows 10 and 11 columns 0 to 3 are blanked, and column 4 gets the total chosen by
            ' 손익구분.
            If svFJIJOM = 1 And 손익구분 <= 1 Then
                S.Cells(11, 0).Text = util.TRG(마감.MJISA_IG, xxPICGUM)
                S.Cells(11, 1).Text = util.TRG(마감.IYARR(3), xxPICGUM)
                S.Cells(11, 2).Text = util.TRG(마감.IYARR(5), xxPICGUM)
                S.Cells(11, 3).Text = util.TRG(마감.IYARR(6), xxPICGUM)
                ' Here M경상손익계 is subtracted when the setting reads 0, while row 13 column 4 adds
                ' it under the same setting.
                S.Cells(11, 4).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(2) + 마감.GYARR(3) - _
                    util.DecIF(util.cfg숫자("경상손익계에이월금포함", "일계표", "") = 0, 마감.M경상손익계, 0), xxPICGUM)
            Else
                S.Cells(10, 0, 11, 3).Text = ""
                If 손익구분 = 2 Then
                    S.Cells(11, 4).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(2), xxPICGUM)
                Else
                    ' The signs alternate from GYARR(4) onward. Example with 1 to 7 = 100, 50, 30,
                    ' 20, 10, 5, 5: 100 + 50 + 30 − 20 + 10 − 5 + 5 = 170.
                    S.Cells(11, 4).Text = util.TRG(마감.GYARR(1) + 마감.GYARR(2) + 마감.GYARR(3) - 마감.GYARR(4) + _
                        마감.GYARR(5) - 마감.GYARR(6) + 마감.GYARR(7), xxPICGUM)
                End If
            End If
            S.Cells(11, 5).Text = util.TRG(마감.M경상손익계, xxPICGUM)
            S.Cells(11, 6).Text = util.TRG(마감.GYARR(4), xxPICGUM)
            S.Cells(11, 7).Text = util.TRG(마감.GYARR(5), xxPICGUM)
            S.Cells(11, 8).Text = util.TRG(마감.GYARR(6), xxPICGUM)
            S.Cells(11, 9).Text = util.TRG(마감.GYARR(7), xxPICGUM)

            S.Cells(12, 8).Text = util.TRG(마감.EAARR(13), xxPICEA)
            S.Cells(12, 9).Text = util.TRG(마감.EAARR(14), xxPICEA)

            S.Cells(13, 0).Text = util.TRG(마감.MGUMIN, xxPICGUM)
            S.Cells(13, 1).Text = util.TRG(마감.MGUMOUT, xxPICGUM)
            S.Cells(13, 2).Text = util.TRG(마감.GMARR(2), xxPICGUM)
            S.Cells(13, 3).Text = util.TRG(마감.GMARR(4), xxPICGUM)
            ' This is the same formula and setting as row 4 column 8 of the brief layout, so the
            ' two layouts print the same figure here.
            If 손익구분 = 2 Then
                S.Cells(13, 4).Text = util.TRG(마감.SONIG(5) - 마감.GYARR(1) - 마감.GYARR(2), xxPICGUM)
            Else
                S.Cells(13, 4).Text = util.TRG(마감.MBONSA_IG + 마감.MJISA_IG - 마감.GYARR(1) - 마감.GYARR(2) - _
                   마감.GYARR(3) + util.DecIF(util.cfg숫자("경상손익계에이월금포함", "일계표", "") = 0, 마감.M경상손익계, 0), xxPICGUM)
            End If
            S.Cells(13, 5).Text = util.TRG(마감.PANARR(6), xxPICGUM)
            S.Cells(13, 6).Text = util.TRG(마감.IBGOARR(4), xxPICGUM)
        End If  '일계표
        RowCnt = S.RowCount
        진행단계 += 1

        ' The 자금일보 block prints in cash-book mode, and also on a daily-report page when the
        ' setting "자금일보인쇄" under "일계표(거래처인쇄)" is 2. OrElse skips reading the setting once the
        ' first test is True.
        If rd자금출납부.Checked = True OrElse util.cfg숫자("자금일보인쇄", "일계표(거래처인쇄)", "") = 2 Then
            ' When the sheet already has rows, a 5-high row spanning all 12 columns separates the
            ' new section from the one above. Each later section repeats this pattern.
            If S.RowCount <> 0 Then
                S.RowCount += 1 : Y = S.RowCount - 1 : S.Rows(Y).Height = 5
                S.Cells(Y, 0).ColumnSpan = 12
            End If
            S.RowCount += 1
            Y = S.RowCount - 1
            S.Rows(Y).BackColor = System.Drawing.Color.WhiteSmoke
            S.Rows(Y).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            S.Cells.Get(Y, 0).Value = "구  분"
            S.Cells.Get(Y, 1).Value = "전표No"
            S.Cells.Get(Y, 2).Value = "관 리 코 드"
            S.Cells.Get(Y, 3).Value = "내        역"
            S.Cells.Get(Y, 4).Value = "규       격"
            S.Cells.Get(Y, 5).Value = "수 량"
            S.Cells.Get(Y, 6).Value = "단    가"
            S.Cells.Get(Y, 7).Value = "공 급 가 액"
            S.Cells.Get(Y, 8).Value = "부   가   세"
            S.Cells.Get(Y, 9).Value = "합       계"
            S.Cells.Get(Y, 10).Value = "유형"
            S.Cells.Get(Y, 11).Value = "특기사항"
            ' After this step Y equals RowCount, so the rows added next start exactly at Y.
            Y += 1
            ' F자금일보 returns the number of rows to add, and one row is added per index. The three
            ' lists read below are each checked against their own Count, so a list shorter than
            ' RowCnt leaves its cells blank in the lower rows.
            RowCnt = F자금일보(연결, 마감)
            S.RowCount += RowCnt

            '거래처별
            For I2 = 0 To RowCnt - 1
                ' Columns 0 to 4 come from al거래처별. Item 3 goes to column 2 and item 2 to column 3,
                ' so the items are not in column order.
                If al거래처별.Count - 1 >= I2 Then
                    S.Cells(Y + I2, 0, Y + I2, 4).CellType = txtCell
                    S.Cells(Y + I2, 0).Text = al거래처별(I2)(0)
                    S.Cells(Y + I2, 1).Text = util.TRG(al거래처별(I2)(1), xxPICGUM)
                    S.Cells(Y + I2, 2).Text = util.TRG(al거래처별(I2)(3), xxPICGUM)
                    S.Cells(Y + I2, 3).Text = util.TRG(al거래처별(I2)(2), xxPICGUM)
                    S.Cells(Y + I2, 4).Text = util.TRG(al거래처별(I2)(4), xxPICGUM)

                    ' When item 5 is True, a black line of width 1 is drawn on the bottom edge
                    ' only (left, top and right are False) across columns 0 to 4.
                    If al거래처별(I2)(5) = True Then
                        S.Cells(Y + I2, 0, Y + I2, 4).Border = _
                            New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)
                    End If
                End If
                '계산서
                If aJAGUM_PR2.Count - 1 >= I2 Then
                    ' The second group fills columns 5 to 8 from aJAGUM_PR2, row for row with the
                    ' customer group.
                    S.Cells(Y + I2, 5, Y + I2, 8).CellType = txtCell
                    S.Cells(Y + I2, 5).Text = aJAGUM_PR2(I2)(0)
                    S.Cells(Y + I2, 6).Text = util.TRG(aJAGUM_PR2(I2)(1), xxPICGUM)
                    S.Cells(Y + I2, 7).Text = util.TRG(aJAGUM_PR2(I2)(2), xxPICGUM)
                    S.Cells(Y + I2, 8).Text = util.TRG(aJAGUM_PR2(I2)(3), xxPICGUM)
                End If
                '미지급,미수금 (자금출납부의 특정 관리코드에 따른 대체전표의 묶음)
                '증가1 감소2
                If al미수미지급.Count - 1 >= I2 Then
                    ' The third group fills columns 9 to 11 from al미수미지급. Column 9 takes its text
                    ' through util.SUBS.
                    S.Cells(Y + I2, 9, Y + I2, 11).CellType = txtCell
                    S.Cells(Y + I2, 9).Text = util.SUBS(al미수미지급(I2)(0), 3, 10000000)
                    S.Cells(Y + I2, 10).Text = util.TRG(al미수미지급(I2)(1), xxPICGUM)
                    S.Cells(Y + I2, 11).Text = al미수미지급(I2)(2)
                End If
            Next
            ' The section is skipped only when both lists are empty. Adding two rows leaves one
            ' blank row above the header.
            If al매출내역.Count > 0 Or al매입내역.Count > 0 Then
                S.RowCount += 2
                Y = S.RowCount - 1
                S.Cells(Y, 0).Text = "구        분"
                S.Cells(Y, 1).Text = "매 출 내 역"
                S.Cells(Y, 2).Text = "번호"
                S.Cells(Y, 3).Text = "금   액"
                S.Cells(Y, 4).Text = "구        분"
                S.Cells(Y, 5).Text = "매 입 내 역"
                S.Cells(Y, 6).Text = "번호"
                S.Cells(Y, 7).Text = "금   액"
                S.Cells(Y, 0, Y, 7).BackColor = System.Drawing.Color.WhiteSmoke
                S.Cells(Y, 0, Y, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                ' At most four entries per list are printed; entries from index 4 on are not
                ' shown. In a one-line If, both statements after Then are conditional, so a row is
                ' added only when either list has an entry at NY. Example: 3 sales and 1 purchase
                ' give 3 rows, with the purchase side filled only in the first.
                For NY = 0 To 3
                    If al매출내역.Count > NY Or al매입내역.Count > NY Then S.RowCount += 1 : Y = S.RowCount - 1
                    '매출
                    If al매출내역.Count > NY Then
                        S.Cells(Y, 0, Y, 3).CellType = txtCell
                        S.Cells(Y, 0).Text = al매출내역(NY)(0)
                        S.Cells(Y, 1).Text = al매출내역(NY)(1)
                        S.Cells(Y, 2).Text = al매출내역(NY)(2)
                        S.Cells(Y, 3).Text = util.TRG(al매출내역(NY)(3), xxPICGUM)

                        S.Cells(Y, 0, Y, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 3, Y, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    End If

                    '매입
                    If al매입내역.Count > NY Then
                        S.Cells(Y, 4, Y, 7).CellType = txtCell
                        S.Cells(Y, 4).Text = al매입내역(NY)(0)
                        S.Cells(Y, 5).Text = al매입내역(NY)(1)
                        S.Cells(Y, 6).Text = al매입내역(NY)(2)
                        S.Cells(Y, 7).Text = util.TRG(al매입내역(NY)(3), xxPICGUM)

                        S.Cells(Y, 4, Y, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 7, Y, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    End If
                Next
                ' Adds a trailing empty row after the detail rows.
                S.RowCount += 1
            End If
        End If

        ' The cash-book block runs a separate CHOGE report limited to this one work date, with the
        ' year taken from that date, and gives it its own frmPRINT. It is registered in
        ' config.al독립폼 before F자금출납부 fills it. Its header and grid are then copied into this
        ' sheet.
        If rd자금출납부.Checked = True Then
            If S.RowCount <> 0 Then
                S.RowCount += 1 : Y = S.RowCount - 1 : S.Rows(Y).Height = 5
                S.Cells(Y, 0).ColumnSpan = 12
            End If

            S.RowCount += 1 : Y = S.RowCount - 1
            S.Rows(Y).BackColor = System.Drawing.Color.WhiteSmoke
            S.Rows(Y).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            Dim 자금출납부 As CHOGE
            자금출납부 = New CHOGE
            자금출납부.WORK = 5
            자금출납부.is일계표용 = True
            자금출납부.MDAY1 = 마감.WORKDATE : 자금출납부.MDAY2 = 마감.WORKDATE
            자금출납부.MYEAR1 = util.CTOD(util.YEAR4(마감.WORKDATE)).Year : 자금출납부.MYEAR2 = util.CTOD(util.YEAR4(마감.WORKDATE)).Year
            자금출납부.o = New frmPRINT

            config.al독립폼.Add(New Object() {자금출납부, ""})
            자금출납부.F자금출납부()
            NY = 0
            ' Columns are remapped to fit the 12-column sheet. Source columns 2, 3 and 4 become 2,
            ' 4 and 6, each spanning two cells; 5 to 7 become 8 to 10; 8 becomes 11. Columns 0 and
            ' 1, and any above 8, keep their own index through Case Else.
            For I = 0 To 자금출납부.o.fpS.ColumnCount - 1
                Select Case I
                    Case 2
                        S.Cells(Y, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 2).ColumnSpan = 2 : S.Cells(Y, 2).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim
                    Case 3
                        S.Cells(Y, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 4).ColumnSpan = 2 : S.Cells(Y, 4).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim
                    Case 4
                        S.Cells(Y, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 6).ColumnSpan = 2 : S.Cells(Y, 6).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim

                    Case 5, 6, 7
                        S.Cells(Y, I + 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        S.Cells(Y, I + 3).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim
                    Case 8
                        S.Cells(Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, 11).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim
                    Case Else
                        S.Cells(Y, I).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        S.Cells(Y, I).Text = 자금출납부.o.fpS.ColumnHeader.Cells(NY, I).Text.Trim
                End Select
            Next
            ' One sheet row is added per source row, using the same column mapping and spans as
            ' the header, so the two stay aligned.
            For NY = 0 To 자금출납부.o.fpS.RowCount - 1
                S.RowCount += 1 : Y = S.RowCount - 1
                For I = 0 To 자금출납부.o.fpS.ColumnCount - 1
                    Select Case I
                        Case 2
                            S.Cells(Y, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            S.Cells(Y, 2).ColumnSpan = 2 : S.Cells(Y, 2).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                        Case 3
                            S.Cells(Y, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            S.Cells(Y, 4).ColumnSpan = 2 : S.Cells(Y, 4).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                        Case 4
                            S.Cells(Y, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            S.Cells(Y, 6).ColumnSpan = 2 : S.Cells(Y, 6).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                        Case 5, 6, 7
                            S.Cells(Y, I + 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                            S.Cells(Y, I + 3).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                        Case 8
                            S.Cells(Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            S.Cells(Y, 11).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                        Case Else
                            S.Cells(Y, I).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                            S.Cells(Y, I).Text = 자금출납부.o.fpS.Cells(NY, I).Text.Trim
                    End Select
                Next
            Next
        End If
        진행단계 += 1
        ' The staff section always prints its header. al사원수당 is replaced with an empty list first,
        ' and it is filled by 사원수당합계1 only when VIP유료(False) is True. Otherwise no data rows
        ' follow.
        If rd일계표.Checked = True And ck사원판매현황.Checked = True Then     '( 수당을 프린트
            If S.RowCount <> 0 Then
                S.RowCount += 1 : Y = S.RowCount - 1 : S.Rows(Y).Height = 5
                S.Cells(Y, 0).ColumnSpan = 12
            End If
            S.RowCount += 1 : Y = S.RowCount - 1
            S.Rows(Y).BackColor = System.Drawing.Color.WhiteSmoke
            S.Cells(Y, 0).ColumnSpan = 2
            S.Cells(Y, 0).Text = "사   원   명"
            S.Cells(Y, 2).Text = "구   분"
            S.Cells(Y, 3).Text = "공급가액"
            S.Cells(Y, 4).Text = "세   액"
            S.Cells(Y, 5).Text = "지   급"
            S.Cells(Y, 6).Text = "당월판매량"
            S.Cells(Y, 7).Text = "반품량"
            S.Cells(Y, 8).Text = "자체소모량"
            S.Cells(Y, 9).Text = "지급평균단가"
            S.Cells(Y, 10).Text = "현단가"
            S.Cells(Y, 0, Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            al사원수당 = New ArrayList
            If VIP유료(False) = True Then
                Call 사원수당합계1(연결, 마감.WORKDATE)
            End If
            ' Items 0 to 9 of each entry go to column 0 (spanning two cells) and columns 2 to 10.
            ' Only the last entry gets a centered first cell, as the total row of the customer
            ' section does.
            For I = 0 To al사원수당.Count - 1
                S.RowCount += 1 : Y = S.RowCount - 1
                S.Cells(Y, 0).ColumnSpan = 2
                S.Cells(Y, 0).Text = al사원수당(I)(0)
                S.Cells(Y, 2).Text = al사원수당(I)(1)
                S.Cells(Y, 3).Text = al사원수당(I)(2)
                S.Cells(Y, 4).Text = al사원수당(I)(3)
                S.Cells(Y, 5).Text = al사원수당(I)(4)
                S.Cells(Y, 6).Text = al사원수당(I)(5)
                S.Cells(Y, 7).Text = al사원수당(I)(6)
                S.Cells(Y, 8).Text = al사원수당(I)(7)
                S.Cells(Y, 9).Text = al사원수당(I)(8)
                S.Cells(Y, 10).Text = al사원수당(I)(9)

                S.Cells(Y, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                S.Cells(Y, 2, Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                If I = al사원수당.Count - 1 Then S.Cells(Y, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Next
        End If
        ' When cfgFWORK is 38, both the header and the item-to-column mapping change. In that case
        ' column 8 adds items 4 and 5, and items 1, 2 and 10 are not printed.
        If rd일계표.Checked = True And ck거래처집계.Checked = True Then '(일계표거래처집계
            If S.RowCount <> 0 Then
                S.RowCount += 1 : Y = S.RowCount - 1 : S.Rows(Y).Height = 5
                S.Cells(Y, 0).ColumnSpan = 12
            End If
            S.RowCount += 1 : Y = S.RowCount - 1
            S.Rows(Y).BackColor = System.Drawing.Color.WhiteSmoke
            S.Cells(Y, 0).ColumnSpan = 2
            S.Cells(Y, 0).Text = "거  래  처  명"
            If cfgFWORK = 38 Then
                S.Cells(Y, 2).Text = "매입금액"
                S.Cells(Y, 3).Text = "불용금액"
                S.Cells(Y, 4).Text = "지입금액"
                S.Cells(Y, 5).Text = "대여금액"
                S.Cells(Y, 6).Text = "매출금액"
                S.Cells(Y, 7).Text = "대여회수액"
                S.Cells(Y, 8).Text = "현금수금액"
                S.Cells(Y, 9).Text = "대    체   금  액"
                S.Cells(Y, 10).Text = "합    계"
                S.Cells(Y, 11).Text = "특  기  사  항"
            Else
                S.Cells(Y, 2).Text = "매 출 액"
                S.Cells(Y, 3).Text = "매입액"
                S.Cells(Y, 4).Text = "반  품  액"
                S.Cells(Y, 5).Text = "지급금액"
                S.Cells(Y, 6).Text = "수금액"
                S.Cells(Y, 7).Text = "대체금액"
                S.Cells(Y, 8).Text = "할인금액"
                S.Cells(Y, 9).Text = "증가금액"
                S.Cells(Y, 10).Text = "감소금액"
                S.Cells(Y, 11).Text = "합       계"
            End If
            S.Cells(Y, 0, Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            ' util.AFILL zeroes every slot of 자금집계 before the customer rows are summed.
            Call util.AFILL(자금집계, 0) : AL = S.RowCount
            For I = 0 To 마감.al거래처집계.Count - 1

                S.RowCount += 1 : Y = S.RowCount - 1
                S.Cells(Y, 0).ColumnSpan = 2
                S.Cells(Y, 0).Text = 마감.al거래처집계(I)(0)
                If cfgFWORK = 38 Then
                    S.Cells(Y, 2).Text = util.TRG(마감.al거래처집계(I)(3), xxPICGUM)
                    S.Cells(Y, 3).Text = util.TRG(마감.al거래처집계(I)(11), xxPICGUM)
                    S.Cells(Y, 4).Text = util.TRG(마감.al거래처집계(I)(12), xxPICGUM)
                    S.Cells(Y, 5).Text = util.TRG(마감.al거래처집계(I)(13), xxPICGUM)
                    S.Cells(Y, 6).Text = util.TRG(마감.al거래처집계(I)(6), xxPICGUM)

                    S.Cells(Y, 7).Text = util.TRG(마감.al거래처집계(I)(14), xxPICGUM)
                    S.Cells(Y, 8).Text = util.TRG(마감.al거래처집계(I)(4) + 마감.al거래처집계(I)(5), xxPICGUM)
                    S.Cells(Y, 9).Text = util.TRG(마감.al거래처집계(I)(7), xxPICGUM)
                    S.Cells(Y, 10).Text = util.TRG(마감.al거래처집계(I)(8), xxPICGUM)
                    S.Cells(Y, 11).Text = util.TRG(마감.al거래처집계(I)(9), xxPICGUM)
                Else
                    S.Cells(Y, 2).Text = util.TRG(마감.al거래처집계(I)(1), xxPICGUM)
                    S.Cells(Y, 3).Text = util.TRG(마감.al거래처집계(I)(2), xxPICGUM)
                    S.Cells(Y, 4).Text = util.TRG(마감.al거래처집계(I)(3), xxPICGUM)
                    S.Cells(Y, 5).Text = util.TRG(마감.al거래처집계(I)(4), xxPICGUM)
                    S.Cells(Y, 6).Text = util.TRG(마감.al거래처집계(I)(5), xxPICGUM)
                    S.Cells(Y, 7).Text = util.TRG(마감.al거래처집계(I)(6), xxPICGUM)
                    S.Cells(Y, 8).Text = util.TRG(마감.al거래처집계(I)(7), xxPICGUM)
                    S.Cells(Y, 9).Text = util.TRG(마감.al거래처집계(I)(8), xxPICGUM)
                    S.Cells(Y, 10).Text = util.TRG(마감.al거래처집계(I)(9), xxPICGUM)
                    S.Cells(Y, 11).Text = util.TRG(마감.al거래처집계(I)(10), xxPICGUM)
                End If

                S.Cells(Y, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                S.Cells(Y, 2, Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                ' Totals are built from the text just written into columns 2 to 11 (CPS 1 to 10
                ' maps to column CPS + 1), read back through util.drVAL. The sums therefore follow
                ' what each row shows, in both mappings. Example: column 2 showing 1,200 and 800
                ' gives 자금집계(1) = 2,000.
                For CPS = 1 To 10 : 자금집계(CPS) += util.drVAL(S.Cells(Y, CPS + 1).Text, True) : Next
            Next
            ' The total row is always added, even when al거래처집계 is empty, in which case it shows
            ' the formatted zeros.
            S.RowCount += 1 : Y = S.RowCount - 1 : S.Cells(Y, 0).ColumnSpan = 2

            S.Cells(Y, 0).Text = "합    계"
            S.Cells(Y, 2).Text = util.TRG(자금집계(1), xxPICGUM)
            S.Cells(Y, 3).Text = util.TRG(자금집계(2), xxPICGUM)
            S.Cells(Y, 4).Text = util.TRG(자금집계(3), xxPICGUM)
            S.Cells(Y, 5).Text = util.TRG(자금집계(4), xxPICGUM)
            S.Cells(Y, 6).Text = util.TRG(자금집계(5), xxPICGUM)
            S.Cells(Y, 7).Text = util.TRG(자금집계(6), xxPICGUM)
            S.Cells(Y, 8).Text = util.TRG(자금집계(7), xxPICGUM)
            S.Cells(Y, 9).Text = util.TRG(자금집계(8), xxPICGUM)
            S.Cells(Y, 10).Text = util.TRG(자금집계(9), xxPICGUM)
            S.Cells(Y, 11).Text = util.TRG(자금집계(10), xxPICGUM)

            S.Cells(Y, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            S.Cells(Y, 2, Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        End If
        진행단계 += 1
        ' The voucher list rows are numbered from 1 in the order dv전표 yields them under the filter
        ' below.
        If rd일계표.Checked = True And Me.ck전표리스트.Checked Then     '( 전표 List
            If S.RowCount <> 0 Then
                S.RowCount += 1 : Y = S.RowCount - 1 : S.Rows(Y).Height = 5
                S.Cells(Y, 0).ColumnSpan = 12
            End If
            S.RowCount += 1 : Y = S.RowCount - 1
            S.Rows(Y).BackColor = System.Drawing.Color.WhiteSmoke
            S.Rows(Y).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            S.Cells.Get(Y, 0).Value = "순 번"
            S.Cells.Get(Y, 1).Value = "전표번호"
            S.Cells.Get(Y, 2).Value = "분  류"
            S.Cells.Get(Y, 3).Value = "내        역"
            S.Cells.Get(Y, 4).Value = "규       격"
            S.Cells.Get(Y, 5).Value = "적       요"
            S.Cells.Get(Y, 6).Value = "수     량"
            S.Cells.Get(Y, 7).Value = "단    가"
            S.Cells.Get(Y, 8).Value = "공 급 가 액"
            S.Cells.Get(Y, 9).Value = "부  가  세"
            S.Cells.Get(Y, 10).Value = config.SaName("특  기  사  항")
            S.Cells.Get(Y, 11).Value = "순    수"
            ' The checkbox selects one of two ID ranges: 25 and above, or 24 and below. Both use a
            ' text comparison on 작성일 built around WORKDATE, and this filter replaces the one set
            ' for the order totals.
            If Me.ck소모전표인쇄.Checked = True Then
                dv전표.RowFilter = "ID >= 25 And 작성일 >= 'A" & 마감.WORKDATE & "A'"
            Else
                dv전표.RowFilter = "ID <= 24  And 작성일 >= 'A" & 마감.WORKDATE & "A'"
            End If
            ' The direct CInt, CDec and CStr casts raise an error when a column holds DBNull, so
            ' these columns must always be filled. The text columns read later go through
            ' NullToStr instead.
            For I = 0 To dv전표.Count - 1
                내용 = CStr(dv전표(I)("내용")) : ID = CInt(dv전표(I)("ID"))
                순수당 = CInt(dv전표(I)("순수당"))
                관리코드ID = CInt(dv전표(I)("관리코드ID")) : 관리코드 = CInt(dv전표(I)("관리코드"))
                수량1 = CDec(dv전표(I)("수량1")) : 단가 = CDec(dv전표(I)("단가"))
                공급가 = CDec(dv전표(I)("공급가")) : 부가세 = CDec(dv전표(I)("부가세"))
                단위ID = CInt(dv전표(I)("단위ID")) : 라인ID = CInt(dv전표(I)("라인ID"))
                적요 = CStr(dv전표(I)("적요"))
                S.RowCount += 1 : Y = S.RowCount - 1
                S.Cells(Y, 0).Text = CStr(I + 1)
                S.Cells(Y, 1).Text = KSTR2(ID, 0)
                If 관리코드ID > 0 Then S.Cells(Y, 2).Text = NullToStr(dv전표(I)("소분류"))
                ' For ID 7 or 8 with a positive quantity, column 3 gets a consumption message with
                ' the count from BISTR. Spec, quantity and price stay blank. When 관리코드 is 0 and
                ' this case does not apply, columns 3, 4, 6 and 7 are also left empty.
                If (ID = 7 Or ID = 8) And 수량1 > 0 Then
                    S.Cells(Y, 3).Text = "소모전표 !! """ & BISTR(CInt(수량1), 0, 0, "").Trim & """개 소모함."
                ElseIf 관리코드 > 0 Then
                    If ck관리코드표시.Checked = True Then
                        S.Cells(Y, 3).Text = NullToStr(dv전표(I)("대분류")) & " : " & NullToStr(dv전표(I)("내용"))
                    Else
                        S.Cells(Y, 3).Text = NullToStr(dv전표(I)("내용"))
                    End If
                    S.Cells(Y, 4).Text = NullToStr(dv전표(I)("규격"))
                    If Me.ck단위.Checked = True Then
                        S.Cells(Y, 6).Text = util.TRA(수량1, xxPICEA) & " " & NullToStr(dv전표(I)("단위"))
                    Else
                        S.Cells(Y, 6).Text = util.TRA(수량1, xxPICEA)
                    End If
                    S.Cells(Y, 7).Text = util.TRA(단가, xxPICPR)
                End If
                ' The line name fills column 3 only when nothing else was written there. Otherwise
                ' it is prefixed to 적요 in column 5. Example: line "L1" and memo "memo" with a
                ' description present give "[L1]memo".
                PrnStr2 = ""
                If 라인ID > 0 Then
                    If S.Cells(Y, 3).Text.Trim = "" Then
                        S.Cells(Y, 3).Text = "[" & NullToStr(dv전표(I)("라인")) & "]"
                    Else
                        PrnStr2 &= "[" & NullToStr(dv전표(I)("라인")) & "]"
                    End If
                End If
                S.Cells(Y, 5).Text = PrnStr2 & 적요
                S.Cells(Y, 8).Text = util.TRG(공급가, xxPICGUM)
                ' For IDs 17 to 19 with a nonzero 공급가, column 9 shows 부가세 as a percentage of 공급가,
                ' and column 8 is overwritten with 공급가 − 부가세. Example: 110,000 and 10,000 give a
                ' ratio of about 9.09 and an amount of 100,000. All other rows show 부가세 as an
                ' amount.
                If (ID = 17 Or ID = 18 Or ID = 19) And 공급가 <> 0 Then
                    If 공급가 = 0 Then
                        S.Cells(Y, 9).Text = util.TRA(0, "N", "N", -1, -1)
                    Else
                        S.Cells(Y, 9).Text = util.TRA(부가세 / 공급가 * 100, "N", "N", -1, -1)
                    End If
                    S.Cells(Y, 8).Text = util.TRG(공급가 - 부가세, xxPICGUM)
                Else
                    S.Cells(Y, 9).Text = util.TRG(부가세, xxPICGUM)
                End If
                ' Column 10 shows the unit name when 단위ID is positive, and is cleared otherwise.
                ' Its header text is passed through config.SaName.
                If 단위ID > 0 Then
                    S.Cells(Y, 10).Text = NullToStr(dv전표(I)("단위"))
                Else
                    S.Cells(Y, 10).Text = ""
                End If
                S.Cells(Y, 11).Text = util.TRA(순수당, "N", "N", -1, -1)
                S.Cells(Y, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                S.Cells(Y, 1, Y, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                S.Cells(Y, 6, Y, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                S.Cells(Y, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                S.Cells(Y, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

            Next
        End If
        진행단계 += 1
        ' This clears only the local reference. The sheet stays in 출력폼.fp with everything written
        ' above.
        S = Nothing

    End Sub


End Class
