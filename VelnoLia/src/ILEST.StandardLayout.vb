Option Strict Off
Option Explicit On

Imports VelnoLia.ILUTIL
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Math
Imports System.Convert


Partial Public Class ILEST
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a paged landscape statement in frm인쇄 from the rows of the Fps전표 grid, then prints it
    ''' at once or shows it as a preview dialog. First it loads the column layout from the stored
    ''' 양식지 setting, or from the FreeFormUtil template if none is stored, into frm인쇄.spFIELD. It
    ''' then copies the slip rows into a separate sheet and sorts them if asked. A first pass adds
    ''' up grand totals and per-page totals into arcol; a second pass clones fp고정S for each page and
    ''' writes the header, supplier, total and item cells. Both passes page with the same row limit,
    ''' so an arcol index always matches a sheet index.
    ''' </summary>
    Private Sub F표준서식()

        ' Grand totals of quantity, supply amount and tax. A row counts here unless its 행수 value
        ' is 5, 6, 11 or 12, even when its 코드5 is zero or negative.
        Dim ldt계, ldt공, ldt세 As Decimal
        ' ldt단가계 and ldt부가계 grow only under special business 17, from F철강통합_변환 results; they feed
        ' the 고정항목2 and 고정항목4 totals.
        Dim ldt단가계, ldt수량계, ldt부가계 As Decimal
        ' Running sums for the current page. They count only rows with 코드5 > 0 and are reset each
        ' time a page fills.
        Dim ldt계s, ldt공s, ldt세s As Decimal

        Dim li행수 As Integer
        Dim li양식행 As Integer
        Dim li양식열수 As Integer
        Dim ls상세영역 As String
        Dim ls합계영역 As String

        Dim ls적요 As String
        Dim ls규격 As String
        Dim ls코드 As String
        Dim li제품LOT, li세금 As Integer
        Dim ldt수량, ldt단위, dt단가, dt공급가액, ldt세액 As Decimal
        Dim li코드, li항목수, li거래처, li대분류 As Integer
        Dim ls제조일자, ls유통기한 As String
        Dim ls제조업소, ls제조업소주소 As String
        Dim ls비고처리1, ls비고처리2, ls비고처리3, ls비고처리4, ls비고처리5, ls비고처리6 As String
        Dim ldt판매단가 As Decimal
        Dim li위치 As Integer
        Dim curcust As String

        Dim li행, li열 As Integer
        Dim li시트수 As Integer
        ' Index of the last sheet row a data line may use on a page; it is set from the total
        ' options and the line setting below.
        Dim li최대행수 As Integer
        Dim li총계행 As Integer
        Dim li행출력 As Integer
        Dim li행c As Integer

        Dim lspg0 As System.Array

        ' Each template row is indexed by form row number; columns 1, 2, 4 and 5 feed the field
        ' table. Element (0, 0) holds the default layout string.
        lspg0 = FreeFormUtil.F016_청구서견적서(27, False)  '양식번호 가로명세서

        '양식 row/col
        ls상세영역 = cfgRead(정보읽기_양식지_행열, "", "")
        ls합계영역 = 정보읽기_양식지_합계줄

        ' If the stored layout gives no usable column count in its first two characters, the
        ' template default is used and saved back, so the next run finds it in the config.
        If Val(SUBS(ls상세영역, 1, 2)) = 0 Then
            ls상세영역 = lspg0(0, 0)
            cfg(정보읽기_양식지_행열, ls상세영역)
        End If

        ' The first two characters of the layout string give how many fields the form has.
        li양식열수 = CInt(Val(SUBS(ls상세영역, 1, 2)))

        ' Checks the layout against the template's row bound. On failure the method returns before
        ' any connection is opened or sheet is touched.
        If FreeFormUtil.CHK_FORM(li양식열수, lspg0.GetUpperBound(0), ls상세영역, "") = False Then Exit Sub

        ' One row per form column, five slots each: 0 heading from template column 1, 1 from
        ' column 4, 2 from column 5, 3 the code that the row writer matches on, and 4 the
        ' zero-based template row.
        ReDim frm인쇄.spFIELD(li양식열수 - 1, 4)

        myFps.ColumnCount = li양식열수

        For li행수 = 1 To li양식열수
            ' Entry n sits at offset 4n-1 with width 2, so fields 1, 2 and 3 are read at 3, 7 and
            ' 11, after the two-character count.
            li양식행 = CInt(Val(SUBS(ls상세영역, (4 * li행수) - 1, 2)))

            frm인쇄.spFIELD(li행수 - 1, 0) = CStr(lspg0(li양식행, 1))
            ' The first column always keeps slot 1 empty. Empty slot 1 means left alignment when
            ' rows are written, so the first column is always left-aligned.
            If li행수 = 1 Then
                frm인쇄.spFIELD(li행수 - 1, 1) = ""
            Else
                frm인쇄.spFIELD(li행수 - 1, 1) = CStr(lspg0(li양식행, 4))
            End If

            frm인쇄.spFIELD(li행수 - 1, 2) = CStr(lspg0(li양식행, 5))
            frm인쇄.spFIELD(li행수 - 1, 3) = CStr(lspg0(li양식행, 2))

            frm인쇄.spFIELD(li행수 - 1, 4) = CStr(li양식행 - 1)

        Next li행수

        ' Loads the replacement headings that the header loop later reads from frm인쇄.spFIELD항목변경.
        frm인쇄.F항목변경값불러오기(정보읽기_양식지_행열, 0)

        ' Both page loops read spFIELD rows 0 to 8, so a layout with fewer than nine columns would
        ' index past the table. The method stops here, before the connection is opened.
        If myFps.ColumnCount < 9 Then
            MsgBox("양식지 적용에 실패하였습니다." + vbCrLf + _
                       "양식지 가로명세서를 재적용 하여 주십시요.", vbCritical)
            Exit Sub
        End If

        ' This one connection serves every lookup in both passes. It is closed only after the
        ' second pass.
        Dim conLocal As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conLocal.Open()
        Try

        Dim ls세금계산서사용 As String
        ls세금계산서사용 = F세금계산서사용(conLocal)

        frm인쇄.MeText양식여백 = InWork + "양식지가로명세서"


        ' The window title is built from the customer name, the date with its dots removed, InWork
        ' and the slip number passed through STRZERO(mJunNo, 3).
        frm인쇄.Text = InWork + "양식지 가로명세서 -> " + mCustName + " " + STRT(mDate, ".", "") + " " + InWork + "-" + STRZERO(mJunNo, 3)
        frm인쇄.Title = frm인쇄.Text

        frm인쇄.is엑셀헤더표시 = False
        frm인쇄.is읽기전용모드 = True

        frm인쇄.is견적서 = True
        frm인쇄.is계산서 = True
        frm인쇄.is외곽선 = True
        frm인쇄.is그리드 = False
        frm인쇄.is공급자인쇄 = False
        ' These two numbers match the data band, rows 10 to 29, that the page borders below
        ' outline.
        frm인쇄.arr자동줄연동 = {10, 29}

        frm인쇄.is헤더 = False
        frm인쇄.is스킨 = False

        ' Names of the config keys under which frm인쇄 keeps this form's default widths, line
        ' heights, fonts and stamp.
        frm인쇄.c환경폭디폴트 = "양식가로명세서_폭디폴트"
        frm인쇄.c환경줄디폴트 = "양식가로명세서_줄디폴트"
        frm인쇄.c환경폰트디폴트 = "양식가로명세서_폰트디폴트"

        frm인쇄.c도장디폴트 = "양식가로명세서_도장디폴트"

        ' The customer's t_department value is read into the fax number field of the output form.
        frm인쇄.c팩스번호 = CStr(DBUtil.GuraeReadFast(conLocal, "t_department", mCust, False, False))


        ' Top-down text is used for the two vertical captions, at cell (3, 6) and cell (30, 0).
        Dim TextCellTypeVertical As FarPoint.Win.Spread.CellType.TextCellType
        TextCellTypeVertical = New FarPoint.Win.Spread.CellType.TextCellType
        TextCellTypeVertical.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown

        ' The rows are read and sorted in a separate FpSpread, so sorting never reorders the
        ' on-screen Fps전표 sheet.
        Dim fpt As FarPoint.Win.Spread.FpSpread = New FarPoint.Win.Spread.FpSpread
        Dim shtTemp As FarPoint.Win.Spread.SheetView = New FarPoint.Win.Spread.SheetView
        fpt.Sheets.Add(shtTemp)
        Dim fpYTemp As fp유틸 = New fp유틸(fpt)

        ' Column positions are still looked up through f전표.pos later. That works because shtTemp
        ' receives the same column layout as Fps전표.
        fpYTemp.spFIELD = f전표.spFIELD.Clone
        fpYTemp.spEXTEND = f전표.spEXTEND.Clone
        fpYTemp.fp정의(False, True)
        fpUTIL.fp내용복사(Fps전표, shtTemp)

        If ck품목가나다순인쇄.Checked = True Then

            ' pos returns -1 for a missing column, so sorting happens only when both 품명 and 규격
            ' exist. All rows are sorted ascending by 품명, then by 규격.
            If f전표.pos("품명", False, True) > -1 AndAlso f전표.pos("규격", False, True) > -1 Then
                Dim sorts(1) As SortInfo
                sorts(0) = New SortInfo(f전표.pos("품명", False, True), True, System.Collections.Comparer.Default)
                sorts(1) = New SortInfo(f전표.pos("규격", False, True), True, System.Collections.Comparer.Default)
                fpt.Sheets(0).SortRows(0, fpt.Sheets(0).RowCount, sorts)
            End If

        End If

        ' With a total or subtotal option the last data row is 28, which keeps row 29 free for the
        ' totals written in the header loop. Otherwise data may run to row 29.
        If ck고정항목총계표시.Checked = True Or ck고정항목소계표시.Checked = True Then

            li최대행수 = 28
        Else
            li최대행수 = 29
        End If

        Dim li환경줄수 As Integer

        ' The configured line count is capped at 19 and moves the page limit by its difference
        ' from 19. For example, 15 turns 29 into 25, or 28 into 24. Zero or a negative value
        ' leaves the limit unchanged.
        li환경줄수 = CInt(cfg숫자(정보읽기_양식지_줄, "19", ""))

        If li환경줄수 > 19 Then li환경줄수 = 19

        If li환경줄수 > 0 Then
            li최대행수 = li최대행수 + (li환경줄수 - 19)
        End If

        ' Holds one {quantity, supply, tax} Decimal triple per page, in the order the second pass
        ' creates sheets.
        Dim arcol As New System.Collections.ArrayList

        ' Row 9 holds the column headings. The row counter is increased before each write, so the
        ' first item of a page lands on row 10.
        li행출력 = 9 '출력행
        li행c = li행출력

        ' This pass must page exactly like the second one: only rows with 코드5 > 0 take a line.
        ' With a limit of 29, items fill rows 10 to 29, so each page holds 20; 45 items give page
        ' totals for 20, 20 and 5.
        For li행수 = 0 To shtTemp.RowCount - 1
            li코드 = CInt(shtTemp.Cells(li행수, f전표.pos("코드5", True, True)).Value)
            li항목수 = CInt(shtTemp.Cells(li행수, f전표.pos("행수", True, True)).Value)
            ldt수량 = drVAL(shtTemp.Cells(li행수, f전표.pos("수량", True, True)).Text, True)
            dt단가 = drVAL(shtTemp.Cells(li행수, f전표.pos("단가", True, True)).Text, True)
            dt공급가액 = drVAL(shtTemp.Cells(li행수, f전표.pos("공급가액", True, True)).Text, True)
            ldt세액 = drVAL(shtTemp.Cells(li행수, f전표.pos("세액", True, True)).Text, True)
            ls적요 = shtTemp.Cells(li행수, f전표.pos("적요", True, True)).Text

            ' Under special business 17, conversion results 2 and 5 are added into ldt단가계 and
            ' ldt부가계 for the 고정항목 totals.
            If li코드 > 0 AndAlso MainUt.F특수업종(17) Then  '철강 통합 17
                ls비고처리2 = F철강통합_변환(conLocal, li코드, "1", ldt수량, dt단가, dt공급가액, ls적요)
                ls비고처리3 = F철강통합_변환(conLocal, li코드, "2", ldt수량, dt단가, dt공급가액, ls적요)
                ls비고처리5 = F철강통합_변환(conLocal, li코드, "3", ldt수량, dt단가, dt공급가액, ls적요)

                ldt단가계 = ldt단가계 + drVAL(ls비고처리2, True)
                ldt부가계 = ldt부가계 + drVAL(ls비고처리5, True)
            End If

            Select Case li항목수
                Case 5, 6, 11, 12
                Case Else
                    ldt계 = ldt계 + ldt수량
                    ldt공 = ldt공 + dt공급가액
                    ldt세 = ldt세 + ldt세액

            End Select

            ' Page sums ignore the 행수 exclusion that the grand totals apply, so a page subtotal
            ' can include rows that the grand total skips.
            If li코드 > 0 Then
                li행c = li행c + 1

                ldt계s = ldt계s + ldt수량
                ldt공s = ldt공s + dt공급가액
                ldt세s = ldt세s + ldt세액
                ' When the page is full, its triple is stored and the sums start again from zero
                ' for the next page.
                If li행c = li최대행수 Then
                    li행c = li행출력

                    arcol.Add({CDec(ldt계s), ldt공s, ldt세s})
                    ldt계s = 0
                    ldt공s = 0
                    ldt세s = 0

                End If
            End If


        Next
        ' Stores the last partial page. When the item count is an exact multiple of the page size,
        ' this adds an all-zero triple that no sheet reads.
        arcol.Add({CDec(ldt계s), ldt공s, ldt세s})


        ' Removes the form's default sheet so the first cloned page gets sheet index 0, which
        ' lines up with arcol(0).
        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)

        li행c = li행출력
        li총계행 = 0
        li시트수 = -1
        ' RSUMEX is reset here and then collects the 총금액 of every printed row.
        RSUMEX = 0

        For li행수 = 0 To shtTemp.RowCount - 1
            li코드 = CInt(shtTemp.Cells(li행수, f전표.pos("코드5", True, True)).Value)

            If li코드 > 0 Then

                ' A counter back at row 9 means a new page is needed. This holds for the first
                ' coded row and after each page fills at the end of the loop.
                If li행c = li행출력 Then

                    ' Every page starts as a fresh clone of fp고정S, and li시트수 is both the sheet
                    ' index and the arcol index.
                    frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(fp고정S))

                    li시트수 = li시트수 + 1
                    With frm인쇄.fp.Sheets(li시트수)
                        .SheetName = "거래처보관" + CStr(li시트수 + 1)
                        ' Clears column 0 over the data rows of the cloned template.
                        .Cells(10, 0, li최대행수, 0).Text = "" '적요지우기
                        .DefaultStyle.CellType = util_Farpoint.TxtCell
                        .DefaultStyle.BackColor = Color.Transparent
                        .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                        .DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                        ' With an empty title box, the title and the caption at (3, 6) come from
                        ' InWork; otherwise the typed title is used and that caption is left as
                        ' the template has it.
                        If tb제목.Text.Trim = "" Then
                            Select Case InWork
                                Case "(연난)"
                                    .Cells(0, 0).Text = "세금계산서"
                                    .Cells(3, 6).Text = "공급가액 합계금액예시"

                                Case "(연신)"
                                    .Cells(0, 0).Text = "연신양식지"
                                    .Cells(3, 6).Text = "공급가액 합계금액예시"
                                Case Else
                                    .Cells(0, 0).Text = InWork + "양식지"
                                    .Cells(3, 6).Text = "공급가액 합계금액예시"
                            End Select
                        Else
                            .Cells(0, 0).Text = STRT(tb제목.Text)
                        End If

                        ' The combo index is made 1-based. Mode 1 ends with this page's number,
                        ' and after all pages exist it is rewritten with a "page/total" suffix.
                        Select Case cb일자표시.SelectedIndex + 1
                            Case 1
                                .Cells(2, 0).Text = YEAR4(mDate) + " " + YOIL(CTOD(mDate), False) + " " + STRT(mDate) + " 입고-" + STRZERO(mJunNo, 3) + " " + PSTR(li시트수 + 1)
                            Case 2

                                .Cells(2, 0).Text = SUBS(YEAR4(mDate), 1, 4) + " " + SUBS(YEAR4(mDate), 6, 2) + "월"
                            Case 3
                                .Cells(2, 0).Text = SUBS(YEAR4(mDate), 1, 4) + "년"
                            Case 4
                                .Cells(2, 0).Text = "날짜표시안함"
                            Case 5
                                .Cells(2, 0).Text = ""
                            Case 6
                                .Cells(2, 0).Text = YEAR4(mDate) + " " + YOIL(CTOD(mDate), False) + "  입고"

                        End Select
                        .Cells(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                        .Cells(3, 0).Text = mCustName + " 귀하"

                        ' curcust is the title text before its first "(". Without one it is the
                        ' title cut by one character at the end; for example "ABC(1)" gives "ABC".
                        If tb제목.Text.Trim <> "" Then
                            li위치 = drAT("(", tb제목.Text, False)
                            If li위치 > 0 Then
                                curcust = SUBS(tb제목.Text, 1, li위치 - 1)
                            Else
                                curcust = drLEFT(tb제목.Text, tb제목.Text.Trim.Length - 1)
                            End If
                            .Cells(7, 0).Text = "우리는 아래와 같이         " + curcust + "         를 계산서 합니다."
                        Else
                            .Cells(7, 0).Text = "우리는 아래와 같이             " + InWork + "             를 계산서 합니다."
                        End If

                        ' The header amounts are always grand totals, the same on every page, and
                        ' appear only when ck합계표시 is checked. Without the supply/tax option only
                        ' the total line is labelled.
                        If ck공급가부가세표시.Checked = True Then
                            .Cells(4, 0).Text = "공급가액 : "
                            .Cells(5, 0).Text = "세  액 : "
                            .Cells(6, 0).Text = "합 계 액 : "
                            If ck합계표시.Checked = True Then
                                .Cells(4, 2).Text = TRG(ldt공, config.xxPICGUM) + mgum
                                .Cells(5, 2).Text = TRG(ldt세, config.xxPICGUM) + mgum
                                .Cells(6, 2).Text = TRG(ldt공 + ldt세, config.xxPICGUM) + mgum
                            End If
                        Else
                            .Cells(6, 0).Text = "합 계 액 : "
                            If ck합계표시.Checked = True Then
                                .Cells(6, 2).Text = TRG(ldt공 + ldt세, config.xxPICGUM) + mgum
                            End If
                        End If

                        .Cells(3, 0, 7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        .Cells(4, 2, 6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                        MainUt.F견적서청구서폰트(frm인쇄.fp.Sheets(li시트수), 2, False)

                        .Cells(3, 6, 7, 11).CellType = util_Farpoint.TxtCellWordwrap
                        .Cells(3, 6).CellType = TextCellTypeVertical


                        ' The supplier-type cell is filled only when the 양식_불러온양식지인식_번호 setting is
                        ' 0; the other supplier cells are always filled.
                        If cfg숫자("양식_불러온양식지인식_번호", "0", "") = 0 Then
                            .Cells(3, 8).Text = VatUtil.sv공급자대체(config.MyBuGaYuHyungTong, "", "", False, 0)
                        End If

                        .Cells(4, 8).Text = VatUtil.sv공급자대체(config.MyDaePyo, "", "", False, 0)
                        .Cells(4, 11).Text = VatUtil.sv공급자대체(config.MyDaePyoMyungCho, "", "", False, 0)
                        .Cells(5, 8).Text = VatUtil.sv공급자대체(config.MyUp, "", "", False, 0)
                        .Cells(6, 8).Text = VatUtil.sv공급자대체(config.MyTongBun, "", "", False, 0)
                        .Cells(6, 11).Text = VatUtil.sv공급자대체(config.MyTongBun2, "", "", False, 0)

                        .Cells(7, 8).Text = VatUtil.sv공급자대체(config.MyJuso, "", "", False, 0)
                        .Cells(7, 11).Text = VatUtil.sv공급자대체(config.MyJuso2, "", "", False, 0)


                        ' Thick bottom line under row 8, then right and bottom lines over rows 9
                        ' to 29. Column 11 is then set to a bottom line only, so the last column
                        ' has no right edge.
                        .Cells(8, 0, 8, 11).Border = New LineBorder(Color.Black, 2, False, False, False, True)  'Thick
                        .Cells(9, 0, 9, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True) 'Medium
                        .Cells(10, 0, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, True, True) 'Medium

                        .Cells(9, 11, 29, 11).Border = New LineBorder(Color.Black, 1, False, False, False, True)

                        .Cells(30, 0).RowSpan = 2
                        .Cells(30, 0).Text = "위와 같은 금액을 청구(영수)함"

                        .Cells(30, 0).CellType = TextCellTypeVertical

                        .Cells(30, 0).Border = New LineBorder(Color.Black, 1, False, False, True, False)

                        .Cells(31, 1).CellType = util_Farpoint.TxtCellWordwrap
                        ' The text read from F세금계산서사용 at the start goes word-wrapped into the
                        ' footer cell (31, 1).
                        .Cells(31, 1).Text = ls세금계산서사용
                        .Cells(31, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        .Cells(31, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top


                        '-----------------------------------------------------------------------------
                        li열 = 0
                        ' Nine fields are spread over twelve sheet columns. After fields 1, 2 and
                        ' 3 one column is skipped, so the fields land in columns 0, 1, 3, 5, 7, 8,
                        ' 9, 10 and 11. The row writer uses the same mapping.
                        For li행 = 0 To 8

                            .Cells(9, li열).Text = frm인쇄.spFIELD(li행, 0)
                            .Cells(9, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

                            ' A non-empty replacement heading overrides the template heading for
                            ' that field.
                            If frm인쇄.spFIELD항목변경.Length > 0 Then
                                If frm인쇄.spFIELD항목변경(li행) <> "" Then .Cells(9, li열).Text = frm인쇄.spFIELD항목변경(li행)
                            End If


                            ' Row 29 gets totals under the matching headings: grand totals when 총계
                            ' is checked, or else this page's triple from arcol(li시트수).
                            If ck고정항목총계표시.Checked = True Or ck고정항목소계표시.Checked = True Then


                                Select Case frm인쇄.spFIELD(li행, 0)
                                    Case "세세목합"
                                        If ck고정항목총계표시.Checked = True Then
                                            .Cells(29, li열).Text = TRA(ldt계, config.xxPICEA).Trim
                                        Else
                                            .Cells(29, li열).Text = TRA(CDec(arcol(li시트수)(0)), config.xxPICEA).Trim
                                        End If

                                        .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right

                                    ' The supply, tax and sum totals appear only when ck단가금액 is
                                    ' checked, the same rule the item rows use for their amounts.
                                    Case "단가금액"
                                        If ck단가금액.Checked = True Then
                                            If ck고정항목총계표시.Checked = True Then
                                                .Cells(29, li열).Text = TRG(ldt공, config.xxPICGUM).Trim
                                            Else
                                                .Cells(29, li열).Text = TRG(CDec(arcol(li시트수)(1)), config.xxPICGUM).Trim
                                            End If

                                            .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                        End If
                                    Case "부가금액"
                                        If ck단가금액.Checked = True Then
                                            If ck고정항목총계표시.Checked = True Then
                                                .Cells(29, li열).Text = TRG(ldt세, config.xxPICGUM).Trim
                                            Else
                                                .Cells(29, li열).Text = TRG(CDec(arcol(li시트수)(2)), config.xxPICGUM).Trim
                                            End If

                                            .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                        End If
                                    Case "합계금액"
                                        If ck단가금액.Checked = True Then
                                            If ck고정항목총계표시.Checked = True Then
                                                .Cells(29, li열).Text = TRG(ldt공 + ldt세, config.xxPICGUM).Trim
                                            Else
                                                ' The page sum adds the supply and tax elements of
                                                ' the page's arcol triple. For example, 100000 and
                                                ' 10000 print as 110000.
                                                .Cells(29, li열).Text = TRG(CDec(arcol(li시트수)(1) + arcol(li시트수)(2)), config.xxPICGUM).Trim
                                            End If

                                            .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                        End If
                                    ' These three fixed totals always use whole-slip sums and
                                    ' ignore the subtotal option.
                                    Case "고정항목2"
                                        .Cells(29, li열).Text = TRA(ldt단가계, config.xxPICEA).Trim '소계
                                        .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                    Case "고정항목3"
                                        .Cells(29, li열).Text = TRA(ldt수량계, config.xxPICEA).Trim
                                        .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                    Case "고정항목4"
                                        .Cells(29, li열).Text = TRA(ldt부가계, config.xxPICEA).Trim
                                        .Cells(29, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                                End Select
                            End If

                            li열 = li열 + 1
                            If li행 = 1 Or li행 = 2 Or li행 = 3 Then
                                li열 = li열 + 1
                            End If


                        Next


                        ' Column 0 is emptied again unless the first field is 소비자품목명, so any text
                        ' the template or header steps left there is removed.
                        If frm인쇄.spFIELD(0, 0) <> "소비자품목명" Then
                            .Cells(10, 0, li최대행수, 0).Text = "" '적요지우기
                        End If

                        ' In subtotal mode, cell (29, 0) is overwritten with a note, after any
                        ' total that was written there.
                        If ck고정항목소계표시.Checked = True Then
                            .Cells(29, 0).Text = "이 계산서는 표준거래명세서가 첨부됨"
                        End If

                    End With
                End If

                ' Advances before writing, so a new page's first item goes to row 10.
                li행c = li행c + 1

                '------------------------------------------------------------------------------------------
                With frm인쇄.fp.Sheets(li시트수)
                    '------------------------------------------------------------------------------------------

                    li항목수 = CInt(shtTemp.Cells(li행수, f전표.pos("항목수", True, True)).Value)
                    ' The row's values are read again here because the first pass kept only its
                    ' sums.
                    li제품LOT = CInt(shtTemp.Cells(li행수, f전표.pos("LOT", True, True)).Value)
                    li세금 = CInt(shtTemp.Cells(li행수, f전표.pos("세금", True, True)).Value)
                    li거래처 = CInt(shtTemp.Cells(li행수, f전표.pos("거래처코드", True, True)).Value)
                    li코드 = CInt(shtTemp.Cells(li행수, f전표.pos("코드5", True, True)).Value)
                    li대분류 = CInt(shtTemp.Cells(li행수, f전표.pos("대분류", True, True)).Value)

                    ldt수량 = drVAL(shtTemp.Cells(li행수, f전표.pos("수량", True, True)).Text, True)
                    ldt단위 = drVAL(shtTemp.Cells(li행수, f전표.pos("단위", True, True)).Text, True)
                    dt단가 = drVAL(shtTemp.Cells(li행수, f전표.pos("단가", True, True)).Text, True)
                    dt공급가액 = drVAL(shtTemp.Cells(li행수, f전표.pos("공급가액", True, True)).Text, True)
                    ldt세액 = drVAL(shtTemp.Cells(li행수, f전표.pos("세액", True, True)).Text, True)
                    ls규격 = shtTemp.Cells(li행수, f전표.pos("규격", True, True)).Text
                    ls적요 = shtTemp.Cells(li행수, f전표.pos("적요", True, True)).Text

                    '-----------------------------------------------------------------------------------
                    If li코드 > 0 AndAlso MainUt.F특수업종(17) Then '철강 통합 17
                        ' The six conversion results fill the 약사, 약품, 의사 and 약국 fields below.
                        ' Outside business 17 the fields read them as cleared.
                        ls비고처리1 = F철강통합_변환(conLocal, li코드, "1", ldt수량, dt단가, dt공급가액, ls적요)
                        ls비고처리2 = F철강통합_변환(conLocal, li코드, "2", ldt수량, dt단가, dt공급가액, ls적요)
                        ls비고처리3 = F철강통합_변환(conLocal, li코드, "3", ldt수량, dt단가, dt공급가액, ls적요)
                        ls비고처리4 = F철강통합_변환(conLocal, li코드, "4", ldt수량, dt단가, dt공급가액, ls적요)
                        ls비고처리5 = F철강통합_변환(conLocal, li코드, "5", ldt수량, dt단가, dt공급가액, ls적요)
                        ls비고처리6 = F철강통합_변환(conLocal, li코드, "6", ldt수량, dt단가, dt공급가액, ls적요)
                    Else
                        ls비고처리1 = ""
                        ls비고처리2 = ""
                        ls비고처리4 = ""
                        ls비고처리5 = ""
                        ls비고처리6 = ""
                    End If

                    '-----------------------------------------------------------------------------------
                    .DefaultStyle.CellType = util_Farpoint.TxtCell
                    .Cells(li행c, 0, li행c, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                    ' li총계행 is never reset between pages, so 순번 runs across the whole statement.
                    ' With 20 items per page, page 2 starts at 21.
                    li총계행 = li총계행 + 1
                    li열 = 0
                    For li행 = 0 To 8

                        ' An empty slot 1 makes the cell left-aligned; any other value makes it
                        ' right-aligned.
                        If frm인쇄.spFIELD(li행, 1) = "" Then
                            .Cells(li행c, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                        Else
                            .Cells(li행c, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        End If

                        ' The code from template column 2 picks what goes into the cell. A code
                        ' matching no case leaves the cell blank.
                        ls코드 = frm인쇄.spFIELD(li행, 3)
                        Select Case ls코드
                            Case "년도"
                                .Cells(li행c, li열).Text = YEAR4(mDate)
                            Case "날짜"
                                .Cells(li행c, li열).Text = STRT(mDate)
                            Case "전표번호"
                                .Cells(li행c, li열).Text = CStr(li코드)

                            Case "대분류명"
                                .Cells(li행c, li열).Text = ItemUT.F대분류명(conLocal, li대분류, 0)
                            Case "소비자적요"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("메모", True, True)).Text
                            Case "품목명칭", "품명"

                                ' Under work type 38 the 품명 text is printed from its tenth
                                ' character on, so the first nine are dropped.
                                If config.cfgFWORK = 38 Then
                                    .Cells(li행c, li열).Text = SUBS(shtTemp.Cells(li행수, f전표.pos("품명", True, True)).Text, 10, 10000000)
                                Else
                                    .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("품명", True, True)).Text
                                End If

                            ' The customer-name field is always left blank on item rows.
                            Case "거래처명"

                            Case "규격", "제품규격"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("규격", True, True)).Text
                            Case "단위", "LOT"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("단위", True, True)).Text
                            Case "입금내용"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("적요", True, True)).Text
                            Case "송장번호", "제품수량"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("수량", True, True)).Text
                            Case "단가금액"
                                If ck단가금액.Checked = True Then
                                    .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("단가", True, True)).Text
                                End If
                            Case "세세목합"
                                If li코드 > 0 Then

                                    If ck단가금액.Checked = True Then
                                        If dt단가 <> 0 Then
                                            ' When t_stndcode5 for the item is 0, the unit price
                                            ' is divided by 1.1. For example, 11000 prints as
                                            ' 10000.
                                            If ItemUT.ItemReadFast(conLocal, "t_stndcode5", li코드, False, False) = 0 Then
                                                .Cells(li행c, li열).Text = TRA((dt단가 / 1.1), config.xxPICPR) '세전단가
                                            Else
                                                .Cells(li행c, li열).Text = TRA(dt단가, config.xxPICPR)  '세후단가
                                            End If
                                        End If
                                    End If
                                End If
                            Case "단가"
                                If ck단가금액.Checked = True Then
                                    .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("단가", True, True)).Text
                                End If
                            Case "부가금액"
                                If ck단가금액.Checked = True Then
                                    .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("세액", True, True)).Text
                                End If
                            Case "합계금액"
                                If ck단가금액.Checked = True Then
                                    .Cells(li행c, li열).Text = TRG(dt공급가액 + ldt세액, config.xxPICGUM).Trim
                                End If
                            Case "업태"
                                .Cells(li행c, li열).Text = CStr(ItemUT.ItemReadFast(conLocal, "t_stndcode3", li코드, False, False))
                            Case "종목"
                                .Cells(li행c, li열).Text = CStr(ItemUT.ItemReadFast(conLocal, "t_stndcode4", li코드, False, False))
                            Case "소분류"
                                .Cells(li행c, li열).Text = CStr(ItemUT.ItemReadFast(conLocal, "t_stndcode5", li코드, False, False))
                            Case "분류유효번호"
                                .Cells(li행c, li열).Text = CStr(ItemUT.ItemReadFast(conLocal, "t_stndcode5No", li코드, False, False))
                            Case "순번"
                                .Cells(li행c, li열).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                                .Cells(li행c, li열).Text = CStr(li총계행)
                            Case "진단서번호"
                                .Cells(li행c, li열).Text = shtTemp.Cells(li행수, f전표.pos("비고전산", True, True)).Text
                            Case "영수"
                                .Cells(li행c, li열).Text = "영수"
                            Case "국가"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_difcode6", li코드, False, False)), config.xxPICPR)
                            Case "검사번호"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_difcode7", li코드, False, False)), config.xxPICPR)
                            Case "시행번호"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_difcode8", li코드, False, False)), config.xxPICPR)
                            Case "의료보험가"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_difcode5", li코드, False, False)), config.xxPICPR)

                            ' F자유규격 returns a pair built from the 제조일자 and 유통기간 cells. Element 0
                            ' is printed for 일자 and element 1 for 유통기한.
                            Case "일자", "유통기한"
                                ls제조일자 = shtTemp.Cells(li행수, f전표.pos("F체크", True, True)).Text
                                ls유통기한 = shtTemp.Cells(li행수, f전표.pos("유통기간", True, True)).Text
                                If ls코드 = "일자" Then
                                    .Cells(li행c, li열).Text = MainUt.F자유규격(ls제조일자, ls유통기한)(0)
                                Else
                                    .Cells(li행c, li열).Text = MainUt.F자유규격(ls제조일자, ls유통기한)(1)
                                End If

                            Case "년금", "전년대비", "태그가격"
                                ' t_pancost is read once and shared by the three codes below.
                                ldt판매단가 = CDec(ItemUT.ItemReadFast(conLocal, "t_pancost", li코드, False, False))

                                Select Case ls코드
                                    Case "년금"
                                        .Cells(li행c, li열).Text = MainUt.Ea2Box(ldt판매단가, ldt수량, True, 0, 0, False)
                                    Case "전년대비"
                                        .Cells(li행c, li열).Text = MainUt.Ea2Box(ldt판매단가, ldt수량, True, 0, 0, True)
                                    Case "태그가격"
                                        .Cells(li행c, li열).Text = TRA(ldt판매단가, config.xxPICEA)
                                End Select
                            Case "1Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_stndcost", li코드, False, False)), config.xxPICPR)
                            Case "2Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_pancost2", li코드, False, False)), config.xxPICPR)
                            Case "3Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_pancost3", li코드, False, False)), config.xxPICPR)
                            Case "4Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_pancost4", li코드, False, False)), config.xxPICPR)
                            Case "5Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_pancost5", li코드, False, False)), config.xxPICPR)
                            Case "6Column"
                                .Cells(li행c, li열).Text = TRA(CDec(ItemUT.ItemReadFast(conLocal, "t_pancost6", li코드, False, False)), config.xxPICPR)
                            ' This label is the value of config.SaName("화주") at run time. A 거래처코드
                            ' of 0 prints blank instead of looking up a name.
                            Case config.SaName("화주")
                                If li거래처 = 0 Then
                                    .Cells(li행c, li열).Text = ""
                                Else
                                    .Cells(li행c, li열).Text = CStr(DBUtil.SaReadFast(conLocal, "t_name", li거래처, True))
                                End If

                            Case "제조서대"
                                ls제조업소 = shtTemp.Cells(li행수, f전표.pos("표준거래명세서_고23번째", True, True)).Text
                                ' Only the part before the first Chr(223) in the 표준거래명세서_고23번째
                                ' cell is printed.
                                .Cells(li행c, li열).Text = drSPLIT(ls제조업소, Chr(223), 2, 1000)(0)

                            Case "제조주소"
                                ls제조업소주소 = shtTemp.Cells(li행수, f전표.pos("BInt03", True, True)).Text
                                .Cells(li행c, li열).Text = F적요공백_뒤(ls제조업소주소)
                            Case "약사명"
                                .Cells(li행c, li열).Text = ls비고처리2
                            Case "약품명"
                                .Cells(li행c, li열).Text = ls비고처리3
                            Case "약사면허번호"
                                .Cells(li행c, li열).Text = ls비고처리4
                            Case "의사명"
                                .Cells(li행c, li열).Text = ls비고처리5
                            Case "의사면허번호"
                                .Cells(li행c, li열).Text = ls비고처리1
                            Case "약국명"
                                .Cells(li행c, li열).Text = ls비고처리6
                        End Select

                        li열 = li열 + 1
                        If li행 = 1 Or li행 = 2 Or li행 = 3 Then
                            li열 = li열 + 1
                        End If

                    Next

                    ' Only rows with 코드5 > 0 reach this sum, unlike the grand totals above.
                    RSUMEX = RSUMEX + drVAL(shtTemp.Cells(li행수, f전표.pos("총금액", True, True)).Text, True)

                End With

                ' Matches the first pass: a full page sends the counter back to row 9, so the next
                ' coded row opens a new sheet.
                If li행c = li최대행수 Then
                    li행c = li행출력
                End If
            End If


        Next
        ' Closed before the preview, which may stay open a long time. No lookups happen after this
        ' point.
        Finally
            conLocal.Close()
        End Try

        ' Runs only when the last page has room below its last item, and never when no row was
        ' printed, since the counter then stays at 9. The next free row gets the employee text, or
        ' a default hint if that setting has at most one character.
        If li행c > li행출력 And li행c < li최대행수 Then
            li행c = li행c + 1
            With frm인쇄.fp.Sheets(li시트수)
                If config.cfgFORROW_EMP.Trim.Length <= 1 Then
                    .Cells(li행c, 1).Text = "이곳에는 서식의 영업사원 대체옵션으로 카드전표등을 출력하세요."
                Else
                    .Cells(li행c, 1).Text = config.cfgFORROW_EMP
                End If

            End With
        End If

        ' Zero sheets means no row had 코드5 > 0, so a message is shown instead of the form.
        If frm인쇄.fp.Sheets.Count > 0 Then

            ' Sheet 0's date text, which already ends with page number 1, is appended with
            ' "n/total" on every sheet. With 3 sheets, the last one ends with "3/3".
            Dim ls거래처명어드 As String = frm인쇄.fp.Sheets(0).Cells(2, 0).Text
            For li행수 = 0 To frm인쇄.fp.Sheets.Count - 1
                With frm인쇄.fp.Sheets(li행수)

                    If cb일자표시.SelectedIndex + 1 = 1 Then
                        .Cells(2, 0).Text = ls거래처명어드 + PSTR(CDec((li행수 + 1))) + "/" + PSTR(CDec((frm인쇄.fp.Sheets.Count)))

                    End If

                End With
            Next

            frm인쇄.is음수적색표시 = False

            ' is즉시인쇄 chooses between printing straight away and showing the modal preview.
            If is즉시인쇄 = True Then
                frm인쇄.F즉시인쇄()
            Else
                frm인쇄.ShowDialog()
            End If

        Else
            SIGN("인쇄할 자료가 없습니다!", 2, "", True, False, True)
        End If

    End Sub

End Class
