Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the printable sheets in two passes over a sorted copy of the slip grid. The first
    ''' pass totals the quantity, value and sum columns, both for the whole slip and per page. The
    ''' second pass creates one preview sheet per page and fills header, item, footer and remark
    ''' rows. It ends by numbering the pages and then either printing at once or opening the
    ''' preview.
    ''' </summary>
    Private Sub vyp()
        Dim bt, bx, by As Decimal
        ' The whole method runs only when this check returns true. Otherwise it returns without
        ' touching the preview or the connection.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9680) Then
            ' These accumulators are reset on every call. d수량합계, d공급가합계 and d세액합계 later take the
            ' slip-wide quantity, value and sum totals. vxr, vxs and vxt take converted values for
            ' the special-industry case.
            d수량합계 = 0
            d공급가합계 = 0
            d세액합계 = 0
            vxr = 0
            vxs = 0
            vxt = 0

            Dim ccc As System.Data.OleDb.OleDbConnection
            Dim rsm As Integer

            Dim nr1 As Integer
            Dim MC As String
            Dim kJ As Integer, cJ As Integer, cBL As Integer, cJG As Integer, cKT As String, nB As Integer
            Dim curTT As String
            Dim curEA As Decimal
            Dim curGUM As Decimal, curVAL As Decimal, curSUM As Decimal

            ' ARR is the catalogue of selectable print columns, indexed by a two-digit column
            ' code. Its column 1 holds the header label and column 2 the kind key that picks how a
            ' cell is filled. Columns 4 and 5 are copied into the field table. ARR(0,0) holds the
            ' default layout string.
            Dim ARR As Array = FreeFormUtil.F016_청구서견적서(27, False)
            Dim pr_선두 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818060)
            Dim pr_일람 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818080)
            Dim NN As Integer
            ' The saved layout string gives the column count in its first two characters and then
            ' one two-digit code per column. With a count of 3, the codes are read at positions 3,
            ' 7 and 11, because each code starts four characters after the previous one.
            MC = util.cfgRead(pr_선두, "", "")
            ' A missing or zero count means no usable saved layout. The default layout string from
            ' the catalogue is then used and written back to the configuration, so the next run
            ' reads it directly.
            If Val(util.SUBS(MC, 1, 2)) = 0 Then
                MC = ARR(0, 0)
                util.cfg(pr_선두, MC)
            End If
            NN = Val(util.SUBS(MC, 1, 2))
            ' The layout is checked against the catalogue size before any array is sized from it.
            ' On failure the method stops before opening a connection or changing the preview.
            If FreeFormUtil.CHK_FORM(NN, ARR.GetUpperBound(0), MC, "") = False Then Return

            ' Each spFIELD row describes one print column. Slot 0 is the label and slot 1 the
            ' alignment marker, which is blank for the first column so that it is always
            ' left-aligned. Slot 3 is the kind key, and slot 4 is the catalogue code minus one.
            ReDim frm인쇄.spFIELD(NN - 1, 4)
            myFps.ColumnCount = NN
            For i As Integer = 1 To NN
                nr1 = Val(util.SUBS(MC, 4 * i - 1, 2))
                frm인쇄.spFIELD(i - 1, 0) = ARR(nr1, 1)
                If i = 1 Then
                    frm인쇄.spFIELD(i - 1, 1) = ""
                Else
                    frm인쇄.spFIELD(i - 1, 1) = ARR(nr1, 4)
                End If
                frm인쇄.spFIELD(i - 1, 2) = ARR(nr1, 5)
                frm인쇄.spFIELD(i - 1, 3) = (ARR(nr1, 2))
                frm인쇄.spFIELD(i - 1, 4) = nr1 - 1
            Next i

            ' Loads the user's renamed headers into spFIELD항목변경. The header loop uses them in
            ' place of the catalogue labels when they are non-empty.
            frm인쇄.F항목변경값불러오기(pr_선두, 0)

            ' Both fill loops read field rows 0 through 8 by fixed index. A layout with fewer than
            ' nine columns is therefore rejected here, before the connection is opened.
            If myFps.ColumnCount < 9 Then
                MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818102), MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim ct As Integer
            ' The connection stays open through both passes, because item, category and conversion
            ' lookups run per row. It is closed only after the second pass.
            ccc = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            ccc.Open()
            Try
            ' The text returned here is computed once. It is written into the remark cell of every
            ' sheet.
            vxn = F비고문구(ccc)

            frm인쇄.MeText양식여백 = InWork & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818150)
            ' The window title is composed from the work label, customer name, formatted slip date
            ' and the slip number zero-padded to three digits. For example, number 7 becomes 007.
            frm인쇄.Text = InWork & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818162) & mCustName & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818176) & util.STRT(mDate, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818182), "") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818188) & util.STRZERO(mJunNo, 3)
            frm인쇄.Title = frm인쇄.Text
            frm인쇄.is엑셀헤더표시 = False '엑셀일때 헤더표시유무
            frm인쇄.is읽기전용모드 = True                                               '읽기전용모드
            frm인쇄.is견적서 = True
            frm인쇄.is계산서 = True
            frm인쇄.is외곽선 = True
            frm인쇄.is갑지을지 = True
            frm인쇄.is그리드 = False
            frm인쇄.is공급자인쇄 = False
            ' The front sheet and the following sheets get separate pairs. Item rows start at row
            ' 10 on the front sheet and at row 2 on later sheets.
            frm인쇄.arr자동줄연동 = New Integer() {10, 29}
            frm인쇄.arr자동줄연동_을지 = New Integer() {0, 29}

            frm인쇄.is헤더 = False
            frm인쇄.is스킨 = False
            frm인쇄.c환경폭디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818194)
            frm인쇄.c환경줄디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818270)
            frm인쇄.c환경폰트디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818574)
            frm인쇄.c도장디폴트 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818680)
            frm인쇄.c팩스번호 = DBUtil.GuraeReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818700), mCust, False, False)
            '정렬
            Dim fpsoh As New FarPoint.Win.Spread.FpSpread
            Dim poh As New FarPoint.Win.Spread.SheetView : fpsoh.Sheets.Add(poh)
            Dim foh As New fp유틸(fpsoh)
            foh.spFIELD = DirectCast(f전표.spFIELD.Clone, String(,))
            foh.spEXTEND = DirectCast(f전표.spEXTEND.Clone, String(,))
            foh.fp정의(False, True)
            fpUTIL.fp내용복사(Fps전표, poh)
            ' Sorting happens only when the option is checked and both checked columns exist,
            ' since pos returns -1 for a missing column. Both sort keys are ascending, and the
            ' first key has priority.
            If ck품목가나다순인쇄.Checked AndAlso f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818710), False, True) > -1 AndAlso f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818718), False, True) > -1 Then
                Dim soh(1) As FarPoint.Win.Spread.SortInfo
                soh(0) = New FarPoint.Win.Spread.SortInfo(f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818726), False, True), True, System.Collections.Comparer.Default)
                soh(1) = New FarPoint.Win.Spread.SortInfo(f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818734), False, True), True, System.Collections.Comparer.Default)
                fpsoh.Sheets(0).SortRows(0, fpsoh.Sheets(0).RowCount, soh)
            End If

            '총행수
            If ck고정항목총계표시.Checked = True Or ck고정항목소계표시.Checked = True Then
                n마지막품목행 = 28
            Else
                n마지막품목행 = 29
            End If

            ' A configured item-row count above 19 is capped at 19, and zero or less keeps the
            ' default. For example, a count of 15 with totals on gives 28 + 15 - 19 = 24 as the
            ' last item row.
            vxv = Convert.ToInt32(util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818742), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818766), ""))
            If vxv > 19 Then vxv = 19
            If vxv > 0 Then
                n마지막품목행 = n마지막품목행 + vxv - 19
            End If
            ' al페이지소계 receives one {quantity, value, sum} entry per page, in page order. That lets the
            ' header code pick the current page's subtotal as al페이지소계(ct).
            al페이지소계 = New System.Collections.ArrayList


            ' kJ is the header row of the front sheet and nB the header row of every later sheet.
            ' cJ tracks the current row and starts on the front header, so the first item lands
            ' one row below it.
            kJ = 9 : nB = 1 : cJ = kJ

            ' This first pass only counts and totals. Each page's subtotal must be known when that
            ' page's totals row is written, which happens as the sheet is created and before its
            ' item rows are filled.
            For R As Integer = 0 To fpsoh.Sheets(0).RowCount - 1
                cBL = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818772), True, True)).Value
                rsm = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818784), True, True)).Value
                curEA = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818796), True, True)).Text, True)
                curGUM = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818804), True, True)).Text, True)
                curVAL = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818812), True, True)).Text, True)
                curSUM = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818820), True, True)).Text, True)
                curTT = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818830), True, True)).Text

                ' Rows with no positive item code are skipped for paging and conversion. They
                ' still reach the slip-wide totals below.
                If cBL > 0 Then
                    ' In the special-industry case, vxc, vxd and vxf are converted per row and
                    ' summed into vxr, vxs and vxt. The vxd value computed here is replaced again
                    ' during the second pass.
                    If MainUt.F특수업종(17) Then
                        vxc = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818848), curEA, curGUM, curVAL, curTT)
                        vxd = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818864), curEA, curGUM, curVAL, curTT)
                        vxf = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818882), curEA, curGUM, curVAL, curTT)
                        vxr = vxr + util.drVAL(vxc, True)
                        vxs = vxs + util.drVAL(vxd, True)
                        vxt = vxt + util.drVAL(vxf, True)
                    End If
                End If


                ' Rows of kinds 5, 6, 11 and 12 are left out of the slip-wide totals only. The
                ' page subtotals below still add them, so with such rows present, the page
                ' subtotals can sum to more than the grand total.
                Select Case rsm
                    Case 5, 6, 11, 12  '합계에 누락
                    Case Else
                        d수량합계 = d수량합계 + curEA : d공급가합계 = d공급가합계 + curVAL : d세액합계 = d세액합계 + curSUM
                End Select

                If cBL > 0 Then

                    cJ = cJ + 1
                    bt = bt + curEA : bx = bx + curVAL : by = by + curSUM

                    ' This paging rule matches the second pass exactly. With a last item row of
                    ' 28, the front sheet takes rows 10–28, which is 19 items. Each later sheet
                    ' takes rows 2–28, which is 27 items.
                    If cJ = n마지막품목행 Then
                        cJ = nB
                        al페이지소계.Add({bt, bx, by})
                        bt = 0 : bx = 0 : by = 0
                    End If
                End If
            Next

            ' The last, possibly partial page subtotal is added here. If the items exactly fill
            ' the last page, this entry is zero and no sheet is created for it.
            al페이지소계.Add({bt, bx, by})

            ' The preview's existing sheet is removed first. The sheet count then equals the
            ' number of pages built below, and that count is used for page numbering and for the
            ' empty check.
            frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)
            ' The second pass restarts the row counter from the front header. cJG counts item rows
            ' across all sheets. ct is the index of the current sheet, and -1 means no sheet yet.
            cJ = kJ : cJG = 0
            ct = -1
            RSUMEX = 0
            Dim TP, ZE, ZG, rSB As Integer
            Dim EA, GUM, rVAL, SUM, cSP As Decimal
            Dim dhn As String, dhk As String, SbS As String, cQ As String
            Dim CDANGA As Decimal

            For R As Integer = 0 To fpsoh.Sheets(0).RowCount - 1
                cBL = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818898), True, True)).Value
                If cBL > 0 Then
                    ' A sheet is created for the first item and again whenever the previous item
                    ' reset the row counter to the later-sheet header row.
                    If ct = -1 Or cJ = nB Then
                        If ct = -1 Then
                            ' The front sheet comes from its own template. F견적서시트작성 is then called with
                            ' index 0 for it.
                            frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(fp고정S))
                            ct = ct + 1
                            F견적서시트작성(ct)
                        Else
                            ' Later sheets come from a second template. Each is named with its
                            ' one-based page number, and column 0 is cleared from row 1 to the
                            ' last item row.
                            frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(fp고정을S))

                            ct = ct + 1
                            With frm인쇄.fp.Sheets(ct)
                                .SheetName = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818910) & ct + 1
                                .Cells(1, 0, n마지막품목행, 0).Text = ""
                                .DefaultStyle.CellType = util_Farpoint.TxtCell
                                .DefaultStyle.BackColor = Color.Transparent
                                .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
                                .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
                                MainUt.F견적서청구서폰트(frm인쇄.fp.Sheets(ct), 2, True)
                                ' Using LineBorder's left/top/right/bottom flags, row 0 gets a
                                ' 2-pixel bottom line. Rows 1–29 in columns 0–11 get thin right
                                ' and bottom lines, and column 11 is reset to a bottom line only.
                                .Cells(0, 0, 0, 11).Border = New LineBorder(Color.Black, 2, False, False, False, True)
                                .Cells(1, 0, 1, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True)
                                .Cells(2, 0, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True)
                                .Cells(1, 11, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, False, True)
                            End With

                        End If
                        ' Every sheet gets the same footer: a label spanning rows 30–31 in column
                        ' 0, and the shared remark text in row 31, wrapped and aligned top-left.
                        With frm인쇄.fp.Sheets(ct)
                            .Cells(30, 0).RowSpan = 2
                            .Cells(30, 0).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818924)
                            .Cells(30, 0).CellType = ct세로글자
                            .Cells(30, 0).Border = New LineBorder(Color.Black, 1, False, False, True, False)

                            .Cells(31, 1).CellType = util_Farpoint.TxtCellWordwrap
                            .Cells(31, 1).Text = vxn
                            .Cells(31, 1).HorizontalAlignment = CellHorizontalAlignment.Left
                            .Cells(31, 1).VerticalAlignment = CellVerticalAlignment.Top


                            If ck고정항목소계표시.Checked = True Then
                                .Cells(29, 0).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818932)
                            End If
                            ' The header row is the front header on the first sheet and the
                            ' later-sheet header everywhere else.
                            ZE = kJ : If ct > 0 Then ZE = nB
                            '고정항목 만들기(전면)
                            n출력열 = 0
                            ' Fields 0–8 map to sheet columns 0, 1, 3, 5, 7, 8, 9, 10 and 11. This
                            ' works because the column index skips one extra place after fields 1,
                            ' 2 and 3, which ends the layout on column 11, the last bordered
                            ' column.
                            For zz As Integer = 0 To 8
                                .Cells(ZE, n출력열).Text = frm인쇄.spFIELD(zz, 0)
                                .Cells(ZE, n출력열).HorizontalAlignment = CellHorizontalAlignment.Center
                                '고정변경
                                If frm인쇄.spFIELD항목변경.Length > 0 Then
                                    If frm인쇄.spFIELD항목변경(zz) <> "" Then
                                        .Cells(ZE, n출력열).Text = frm인쇄.spFIELD항목변경(zz)
                                    End If
                                End If

                                If ck고정항목총계표시.Checked = True Or ck고정항목소계표시.Checked = True Then

                                    Dim ARR1 As String = frm인쇄.spFIELD(zz, 0)
                                    Select Case ARR1
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818940)
                                            ' The grand-total option wins. With only the subtotal
                                            ' option on, the current page's entry in al페이지소계 is
                                            ' printed instead, so each sheet shows its own
                                            ' subtotal.
                                            If ck고정항목총계표시.Checked = True Then
                                                .Cells(29, n출력열).Text = util.TRA(d수량합계, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818948), -1, -1).Trim
                                            Else
                                                .Cells(29, n출력열).Text = util.TRA(al페이지소계(ct)(0), config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818954), -1, -1).Trim
                                            End If
                                            .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818960)
                                            ' Value and sum totals are printed only when prices
                                            ' and amounts are shown. Otherwise the totals cell
                                            ' stays blank, which keeps the totals row consistent
                                            ' with the blank item cells.
                                            If ck단가금액.Checked Then
                                                If ck고정항목총계표시.Checked = True Then
                                                    .Cells(29, n출력열).Text = util.TRG(d공급가합계, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818968)).Trim
                                                Else
                                                    .Cells(29, n출력열).Text = util.TRG(al페이지소계(ct)(1), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818974)).Trim
                                                End If
                                                .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                            End If
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818980)
                                            If ck단가금액.Checked Then
                                                If ck고정항목총계표시.Checked = True Then
                                                    .Cells(29, n출력열).Text = util.TRG(d세액합계, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818990)).Trim
                                                Else
                                                    .Cells(29, n출력열).Text = util.TRG(al페이지소계(ct)(2), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1818996)).Trim
                                                End If
                                                .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                            End If
                                        ' The combined column adds value and sum. For example,
                                        ' 10,000 plus 1,000 prints as 11,000, either slip-wide or
                                        ' for the page.
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819002)
                                            If ck단가금액.Checked Then
                                                If ck고정항목총계표시.Checked = True Then
                                                    .Cells(29, n출력열).Text = util.TRG(d공급가합계 + d세액합계, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819014)).Trim
                                                Else
                                                    .Cells(29, n출력열).Text = util.TRG(al페이지소계(ct)(1) + al페이지소계(ct)(2), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819020)).Trim
                                                End If
                                                .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                            End If
                                        ' These three converted totals are always slip-wide, even
                                        ' when the subtotal option is chosen.
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819026)
                                            .Cells(29, n출력열).Text = util.TRA(vxr, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819042), -1, -1).Trim
                                            .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819048)
                                            .Cells(29, n출력열).Text = util.TRA(vxs, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819066), -1, -1).Trim
                                            .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819072)
                                            .Cells(29, n출력열).Text = util.TRA(vxt, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819088), -1, -1).Trim
                                            .Cells(29, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                                    End Select

                                End If
                                n출력열 = n출력열 + 1
                                If zz = 1 Or zz = 2 Or zz = 3 Then n출력열 = n출력열 + 1
                            Next

                        End With
                    End If
                    ' The row counter is advanced before writing. The first item therefore sits
                    ' one row below the header: row 10 on the front sheet and row 2 on later
                    ' sheets.
                    cJ = cJ + 1
                    With frm인쇄.fp.Sheets(ct)

                        rsm = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819094), True, True)).Value
                        TP = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819106), True, True)).Value
                        ZE = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819118), True, True)).Value
                        ZG = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819128), True, True)).Value
                        cBL = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819136), True, True)).Value
                        rSB = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819148), True, True)).Value
                        EA = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819160), True, True)).Text, True)
                        GUM = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819168), True, True)).Text, True)
                        rVAL = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819178), True, True)).Text, True)
                        SUM = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819186), True, True)).Text, True)
                        cSP = util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819194), True, True)).Text, True)
                        cKT = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819204), True, True)).Text
                        curTT = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819212), True, True)).Text
                        ' The six converted values are computed per item row for the
                        ' special-industry case. Otherwise vxb, vxc, vxe, vxf and vxg are blanked,
                        ' so the conversion columns print empty.
                        If cBL > 0 AndAlso MainUt.F특수업종(17) Then
                            vxb = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819230), EA, rVAL, SUM, curTT)
                            vxc = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819246), EA, rVAL, SUM, curTT)
                            vxd = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819262), EA, rVAL, SUM, curTT)
                            vxe = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819280), EA, rVAL, SUM, curTT)
                            vxf = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819296), EA, rVAL, SUM, curTT)
                            vxg = ILUTIL.F철강통합_변환(ccc, cBL, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819312), EA, rVAL, SUM, curTT)
                        Else
                            vxb = "" : vxc = "" : vxe = "" : vxf = "" : vxg = ""
                        End If
                        .DefaultStyle.CellType = util_Farpoint.TxtCell

                        .Cells(cJ, 0, cJ, 0).VerticalAlignment = CellVerticalAlignment.Center
                        cJG = cJG + 1

                        n출력열 = 0
                        For zz As Integer = 0 To 8

                            ' A blank alignment marker means left alignment and anything else
                            ' means right. The first column always has a blank marker, so it is
                            ' always left-aligned.
                            If frm인쇄.spFIELD(zz, 1) = "" Then
                                .Cells(cJ, n출력열).HorizontalAlignment = CellHorizontalAlignment.Left
                            Else
                                .Cells(cJ, n출력열).HorizontalAlignment = CellHorizontalAlignment.Right
                            End If

                            ' cKT was just read from the row, but here it is replaced by the
                            ' column's kind key. From this point it selects how the cell is
                            ' filled.
                            cKT = frm인쇄.spFIELD(zz, 3)
                            Select Case cKT
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819328)
                                    .Cells(cJ, n출력열).Text = util.YEAR4(mDate)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819336)
                                    .Cells(cJ, n출력열).Text = util.STRT(mDate, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819346), "")
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819352)
                                    .Cells(cJ, n출력열).Text = cBL
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819364)
                                    .Cells(cJ, n출력열).Text = ItemUT.F대분류명(ccc, rSB, 0)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819374)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819382), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819390), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819398)
                                    ' When the work setting is 38, only the text from its tenth
                                    ' character onward is printed.
                                    If config.cfgFWORK = 38 Then
                                        .Cells(cJ, n출력열).Text = util.SUBS(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819408), True, True)).Text, 10, 10000000)
                                    Else
                                        .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819416), True, True)).Text
                                    End If
                                ' This kind always leaves the cell blank.
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819424)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819432), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819440)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819450), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819458), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819468)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819476), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819486)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819494), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819502), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819510)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819518), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819526)
                                    If ck단가금액.Checked Then
                                        .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819534), True, True)).Text
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819542)
                                    ' The price is printed only for a nonzero value with prices
                                    ' shown. When the item lookup returns 0, the value is divided
                                    ' by 1.1, so 11,000 prints as 10,000. Otherwise it prints
                                    ' unchanged.
                                    If cBL > 0 AndAlso ck단가금액.Checked AndAlso rVAL <> 0 Then
                                        If ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819562), cBL, False, False) = 0 Then
                                            .Cells(cJ, n출력열).Text = util.TRA(rVAL / 1.1, config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819572), -1, -1)
                                        Else
                                            .Cells(cJ, n출력열).Text = util.TRA(rVAL, config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819578), -1, -1)
                                        End If
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819584)
                                    If ck단가금액.Checked Then
                                        .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819592), True, True)).Text
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819600)
                                    If ck단가금액.Checked Then
                                        .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819610), True, True)).Text
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819620)
                                    If ck단가금액.Checked Then
                                        ' The amount printed is the row's sum plus the cSP column.
                                        ' For example, 5,000 plus 500 gives 5,500.
                                        .Cells(cJ, n출력열).Text = util.TRG(SUM + cSP, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819632)).Trim
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819638)
                                    .Cells(cJ, n출력열).Text = ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819652), cBL, False, False)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819664)
                                    .Cells(cJ, n출력열).Text = ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819678), cBL, False, False)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819692)
                                    .Cells(cJ, n출력열).Text = ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819700), cBL, False, False)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819714)
                                    .Cells(cJ, n출력열).Text = ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819726), cBL, False, False)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819740)
                                    .Cells(cJ, n출력열).HorizontalAlignment = CellHorizontalAlignment.Center
                                    ' The sequence number comes from cJG. It keeps counting across
                                    ' sheets, so the first item of the second sheet continues from
                                    ' the last item of the first.
                                    .Cells(cJ, n출력열).Text = cJG
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819750)
                                    .Cells(cJ, n출력열).Text = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819762), True, True)).Text
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819770)
                                    .Cells(cJ, n출력열).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819780)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819792)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819804), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819816), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819822)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819834), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819846), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819852)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819864), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819876), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819882)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819892), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819906), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819912), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819922)
                                    ' Both kinds read the same two row columns. F자유규격 returns a
                                    ' pair, and the kind key picks its first or second element.
                                    dhn = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819932), True, True)).Text
                                    dhk = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819940), True, True)).Text
                                    If cKT = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819948) Then
                                        .Cells(cJ, n출력열).Text = MainUt.F자유규격(dhn, dhk)(0)
                                    Else
                                        .Cells(cJ, n출력열).Text = MainUt.F자유규격(dhn, dhk)(1)
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819958), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819970), enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819984)
                                    ' The item's unit figure is read once. Two kinds convert the
                                    ' quantity with Ea2Box, differing only in the last flag, and
                                    ' the third prints the figure itself.
                                    CDANGA = ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1819996), cBL, False, False)
                                    Select Case cKT
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820006)
                                            .Cells(cJ, n출력열).Text = MainUt.Ea2Box(CDANGA, EA, True, 0, 0, False)
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820018)
                                            .Cells(cJ, n출력열).Text = MainUt.Ea2Box(CDANGA, EA, True, 0, 0, True)
                                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820032)
                                            .Cells(cJ, n출력열).Text = util.TRA(CDANGA, config.xxPICEA, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820044), -1, -1)
                                    End Select

                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820050)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820062), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820074), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820080)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820092), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820104), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820110)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820122), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820134), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820140)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820152), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820164), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820170)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820182), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820194), -1, -1)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820200)
                                    .Cells(cJ, n출력열).Text = util.TRA(ItemUT.ItemReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820212), cBL, False, False), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820224), -1, -1)
                                ' This case key comes from configuration rather than a fixed
                                ' string. A zero code prints blank instead of running a lookup.
                                Case config.SaName(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820230))
                                    If ZG = 0 Then
                                        .Cells(cJ, n출력열).Text = ""
                                    Else
                                        .Cells(cJ, n출력열).Text = DBUtil.SaReadFast(ccc, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820238), ZG, True)
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820250)
                                    SbS = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820268), True, True)).Text
                                    ' Only the first piece of the split text is printed.
                                    .Cells(cJ, n출력열).Text = util.drSPLIT(SbS, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820276), 2, 1000)(0)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820282)
                                    cQ = fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820300), True, True)).Text
                                    .Cells(cJ, n출력열).Text = ILUTIL.F적요공백_뒤(cQ)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820308)
                                    .Cells(cJ, n출력열).Text = vxc
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820324)
                                    .Cells(cJ, n출력열).Text = vxd
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820342)
                                    .Cells(cJ, n출력열).Text = vxe
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820358)
                                    .Cells(cJ, n출력열).Text = vxf
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820374)
                                    .Cells(cJ, n출력열).Text = vxb
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820390)
                                    .Cells(cJ, n출력열).Text = vxg
                            End Select

                            n출력열 = n출력열 + 1
                            If zz = 1 Or zz = 2 Or zz = 3 Then n출력열 = n출력열 + 1
                        Next

                        ' This extra sum counts only the rows printed as items, because the row
                        ' must have a positive item code to get here.
                        RSUMEX = RSUMEX + util.drVAL(fpsoh.Sheets(0).Cells(R, f전표.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820406), True, True)).Text, True)

                    End With
                    ' Reaching the last item row only resets the counter. The next item then
                    ' creates the new sheet, so no empty trailing sheet is made when the items end
                    ' exactly on a page boundary.
                    If cJ = n마지막품목행 Then cJ = nB
                End If
            Next
            Finally
                ccc.Close()
            End Try
            ' With no item rows there are no sheets. The method warns and stops, after the
            ' connection has already been closed.
            If frm인쇄.fp.Sheets.Count = 0 Then
                Call util.SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820414), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820436), True, False, True)
                Exit Sub
            End If
            ' A closing marker row is added after the last item when space remains. It is skipped
            ' when the last page is full, because the counter was reset to 1. It is also skipped
            ' when a later sheet holds a single item, which leaves the counter at 2.
            If cJ > 2 And cJ < n마지막품목행 Then
                cJ = cJ + 1
                With frm인쇄.fp.Sheets(ct)
                    ' A configured marker of one character or less, after trimming, is treated as
                    ' unset, and the built-in text is used instead.
                    If config.cfgFORROW_EMP.Trim.Length <= 1 Then
                        .Cells(cJ, 1).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820448)
                    Else
                        .Cells(cJ, 1).Text = config.cfgFORROW_EMP
                    End If
                End With
            End If

            If frm인쇄.fp.Sheets.Count > 0 Then
                ' The front sheet's original text in this cell is captured once, before it is
                ' changed. It serves as the prefix for every page label.
                Dim dh As String = frm인쇄.fp.Sheets(0).Cells(2, 0).Text
                For I As Integer = 0 To frm인쇄.fp.Sheets.Count - 1
                    With frm인쇄.fp.Sheets(I)
                        ' Page labels are added only when the first choice of the list is
                        ' selected. The front sheet extends its row 2, and later sheets extend
                        ' their row 0, with "page, separator, total pages".
                        If cb일자표시.SelectedIndex + 1 = 1 Then
                            If I = 0 Then
                                .Cells(2, 0).Text = dh & util.PSTR(I + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820480) & util.PSTR(frm인쇄.fp.Sheets.Count)
                            Else
                                .Cells(0, 0).Text = .Cells(0, 0).Text & dh & util.PSTR(I + 1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820486) & util.PSTR(frm인쇄.fp.Sheets.Count)
                            End If
                        End If
                    End With
                Next
                frm인쇄.is음수적색표시 = False
                ' is즉시인쇄 chooses between printing at once and showing the preview as a modal dialog.
                ' Either way, every sheet is complete by this point.
                If is즉시인쇄 Then frm인쇄.F즉시인쇄() Else frm인쇄.ShowDialog()

            Else
                Call util.SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820492), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1820514), True, False, True)
            End If


        End If
    End Sub

End Class
