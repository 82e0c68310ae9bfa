Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the printed sheet in myFps and then hands a clone of it to frm인쇄. Rows 0 to 8 hold
    ''' the title, the supplier, the date, the customer and the column captions. Item rows are then
    ''' appended by the loop over Fps전표, and one totals row closes the list. The method leaves
    ''' early, restoring the arrow cursor, when the saved layout fails CHK_FORM or yields fewer than
    ''' five columns.
    ''' </summary>
    Private Sub F기본서식()

        ' vy is a two-dimensional field catalogue read below by row index. Column 1 holds the
        ' caption, column 2 the key tested in the row Select, column 4 the alignment marker and
        ' column 5 a value copied into spFIELD slot 2.
        Dim vy As Array = FreeFormUtil.F016_청구서견적서(27, False)  '//27

        Dim sCfgRead As String = "",  vy2 As String = ""
        Dim drCfg As String = ""
        Dim drFor As String = ""
        Dim s철강변환1, s철강변환2, s철강변환3, s철강변환4, s철강변환5, s철강변환6 As String
        ' The saved layout string is read from configuration. If its first two characters do not
        ' parse to a nonzero number, the catalogue default vy(0,0) replaces it and is written back
        ' with util.cfg. Val returns 0 for non-numeric text, so a missing or damaged entry also
        ' falls back to the default.
        sCfgRead = util.cfgRead(drCfg, "", "")
        If config.cfgFWORK = 38 Then sCfgRead = ""
        If Val(util.SUBS(sCfgRead, 1, 2)) = 0 Then
            sCfgRead = vy(0, 0)
            util.cfg(drCfg, sCfgRead)
        End If

        ' vy2 carries the title here for the preview captions. It is later reused as scratch
        ' inside the row loop.
        If tb제목.Text.Trim = "" Then
            vy2 = Me.Text
        Else
            vy2 = util.STRT(tb제목.Text, "", "")
        End If

        frm인쇄.MeText양식여백 = vy2
        frm인쇄.Text = vy2 & "" & mCustName & "" & util.STRT(mDate, "", "") & "" & util.STRZERO(mJunNo, 3)
        frm인쇄.Title = frm인쇄.Text

        ' In the layout string the first two characters give the column count. Column i takes a
        ' two-digit catalogue index starting at character i*4-1, so columns 1, 2 and 3 read
        ' characters 3–4, 7–8 and 11–12.
        Dim drFld As Integer = Val(util.SUBS(sCfgRead, 1, 2))
        ' CHK_FORM compares the count with the catalogue's upper bound. On failure the method
        ' returns before frm인쇄's field table is touched.
        If Not FreeFormUtil.CHK_FORM(drFld, vy.GetUpperBound(0), sCfgRead, "") Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' spFIELD gets one row per printed column with five slots: caption, alignment marker,
        ' catalogue column 5, field key, and the zero-based catalogue index vsub-1.
        ReDim frm인쇄.spFIELD(drFld - 1, 4) : myFps.ColumnCount = drFld
        For i As Integer = 1 To drFld
            Dim vsub As Integer = Val(util.SUBS(sCfgRead, i * 4 - 1, 2))
            frm인쇄.spFIELD(i - 1, 0) = vy(vsub, 1)
            myFps.ColumnHeader.Cells(0, i - 1).Text = vy(vsub, 1)  '//필드명
            myFps.ColumnHeader.Cells(0, i - 1).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The first column always gets the marker that the row loop treats as left alignment,
            ' whatever the catalogue holds.
            If i = 1 Then
                frm인쇄.spFIELD(i - 1, 1) = ""
            Else
                frm인쇄.spFIELD(i - 1, 1) = vy(vsub, 4)
            End If
            frm인쇄.spFIELD(i - 1, 2) = vy(vsub, 5)
            frm인쇄.spFIELD(i - 1, 3) = vy(vsub, 2)
            frm인쇄.spFIELD(i - 1, 4) = vsub - 1
        Next i
        ' This call runs before the caption loop that reads spFIELD항목변경, so any overrides it sets
        ' appear in the headers.
        frm인쇄.F항목변경값불러오기(drCfg, 0)

        For i As Integer = 0 To myFps.ColumnCount - 1
            myFps.ColumnHeader.Cells(0, i).Text = frm인쇄.spFIELD(i, 0)
            ' The Length check keeps an empty override array from being indexed. A column keeps
            ' its catalogue caption unless its override entry is non-blank.
            If frm인쇄.spFIELD항목변경.Length > 0 AndAlso frm인쇄.spFIELD항목변경(i) <> "" Then myFps.ColumnHeader.Cells(0, i).Text = frm인쇄.spFIELD항목변경(i)
            myFps.ColumnHeader.Cells(0, i).HorizontalAlignment = CellHorizontalAlignment.Center
        Next

        ' The header rows below split at column 4: the left block spans four columns and the right
        ' block spans ColumnCount-4. Fewer than five columns would leave the right block with no
        ' width.
        If myFps.ColumnCount < 5 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("견적서/청구서 양식은 필드갯수가 5개 이상이어야 합니다", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If tb제목.Text.Trim = "" Then
            myFps.Cells(0, 0).Text = Me.Text
        Else
            myFps.Cells(0, 0).Text = util.STRT(tb제목.Text, "", "")
        End If
        myFps.Cells(0, 0).ColumnSpan = myFps.ColumnCount
        ' Rows 2 to 7 each get a left block of four columns and a right block over the rest. With
        ' 7 columns, for example, the right block spans 3.
        For i As Integer = 2 To 7
            myFps.Cells(i, 0).ColumnSpan = 4
            myFps.Cells(i, 0).VerticalAlignment = CellVerticalAlignment.Center
            myFps.Cells(i, 0).HorizontalAlignment = CellHorizontalAlignment.Left
            myFps.Cells(i, 4).ColumnSpan = myFps.ColumnCount - 4
            myFps.Cells(i, 4).HorizontalAlignment = CellHorizontalAlignment.Right
            myFps.Cells(i, 4).VerticalAlignment = CellVerticalAlignment.Center
        Next
        myFps.Cells(2, 0).Text = F공급사명()
        ' The date cell takes the supplier cell's font so that both halves of row 2 match.
        myFps.Cells(2, 4).Font = myFps.Cells(2, 0).Font
        ' SelectedIndex is zero-based, so the first list entry maps to Case 1. Cases 4 to 6 also
        ' switch off frm인쇄's print-time stamp, while cases 1 to 3 leave it as it was.
        Select Case cb일자표시.SelectedIndex + 1
            Case 1 : myFps.Cells(2, 4).Text = util.YEAR4(mDate) & "" & util.YOIL(util.CTOD(mDate), False) & "" & util.STRT(mDate, "", "") & "" & util.STRZERO(mJunNo, 3)
            Case 2 : myFps.Cells(2, 4).Text = util.SUBS(util.YEAR4(mDate), 1, 4) & "" & util.SUBS(util.YEAR4(mDate), 6, 2) & ""
            Case 3 : myFps.Cells(2, 4).Text = util.SUBS(util.YEAR4(mDate), 1, 4) & ""
            Case 4 : myFps.Cells(2, 4).Text = "" : frm인쇄.is인쇄일시표시 = False
            Case 5 : myFps.Cells(2, 4).Text = "" : frm인쇄.is인쇄일시표시 = False
            Case 6 : myFps.Cells(2, 4).Text = util.YEAR4(mDate) & "" & util.YOIL(util.CTOD(mDate), False) & "" : frm인쇄.is인쇄일시표시 = False
        End Select
        ' A top border across every column of row 3 separates the customer line from the block
        ' above.
        myFps.Cells(3, 0, 3, myFps.ColumnCount - 1).Border = New ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        myFps.Cells(3, 0).VerticalAlignment = CellVerticalAlignment.Center
        myFps.Cells(3, 0).Text = mCustName & ""

        If tb제목.Text.Trim <> "" Then
            ' The row 7 label is the title cut at the position drAT returns. When nothing is
            ' found, drLEFT is applied to the untrimmed text with the trimmed length minus one.
            Dim vsub As Integer = util.drAT("", tb제목.Text, False)
            Dim v제목 As String
            If vsub > 0 Then
                v제목 = util.SUBS(tb제목.Text, 1, vsub - 1)
            Else
                v제목 = util.drLEFT(tb제목.Text, tb제목.Text.Trim.Length - 1)
            End If
            myFps.Cells(7, 0).Text = "" & v제목 & ""
        Else
            myFps.Cells(7, 0).Text = "" & InWork & ""
        End If
        Call MainUt.F견적서청구서폰트(myFps, 0, False)
        myFps.Cells(7, 0).VerticalAlignment = CellVerticalAlignment.Center
        ' The LineBorder flags give row 7 only a 2-pixel bottom line, which closes the header
        ' block.
        myFps.Cells(7, 0, 7, myFps.ColumnCount - 1).Border = New LineBorder(Color.Black, 2, False, False, False, True)
        ' Every column becomes a text cell. Row 8 repeats the captions, with overrides, on a
        ' shaded background so that they print inside the sheet.
        For i As Integer = 0 To myFps.ColumnCount - 1

            myFps.Columns.Get(i).CellType = util_Farpoint.TxtCell
            myFps.Cells(8, i).Text = frm인쇄.spFIELD(i, 0)
            If frm인쇄.spFIELD항목변경.Length > 0 AndAlso frm인쇄.spFIELD항목변경(i) <> "" Then myFps.Cells(8, i).Text = frm인쇄.spFIELD항목변경(i)
            myFps.Cells(8, i).BackColor = Color.WhiteSmoke
            myFps.Cells(8, i).HorizontalAlignment = CellHorizontalAlignment.Center
        Next
        frm인쇄.is견적서 = True : frm인쇄.is그리드 = False
        If InWorkKind = 13 Then frm인쇄.is발주서 = True
        frm인쇄.is엑셀헤더표시 = False
        ' Row index 9 is the row just after the caption row 8.
        frm인쇄.arr자동줄연동 = New Integer() {9, -1}
        frm인쇄.is공급자인쇄 = True
        ' frm인쇄's own sheet is swapped for a clone of myFps. All later writes go through
        ' fp.Sheets(0), not myFps, and that sheet is the clone when fpS was the only sheet.
        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)
        frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(myFps))
        frm인쇄.c환경폭디폴트 = ""
        frm인쇄.c환경줄디폴트 = ""
        frm인쇄.c환경폰트디폴트 = ""
        frm인쇄.c도장디폴트 = ""
        ' The fax number comes from the customer record keyed by mCust.
        frm인쇄.c팩스번호 = DBUtil.GuraeRead("", mCust, False, False)

        ' These are running totals: vgsu for quantity, vgdan for amount, vgagm for tax, and vgban
        ' and vgban3 for conversions 2 and 5. vgno numbers the printed rows.
        Dim vgno As Integer
        Dim vgsu, vgdan, vgagm, vgban, vgban3 As Decimal
        ' One connection serves F조회쿼리 and every item lookup in the loop. It is closed only after
        ' the loop ends.
        Dim General As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        General.Open()
        Try
        Dim vxsql As String = F조회쿼리(General)

#Region " 뷰없는 품목정렬때문에 임시파일 하나만든다 "
        ' The slip rows are copied into a scratch spread defined with the slip's own field layout.
        ' Sorting therefore never reorders the on-screen slip, and the loop reads fpS2 in the
        ' sorted order.
        Dim myFps2 As New FarPoint.Win.Spread.FpSpread
        Dim fpS2 As New FarPoint.Win.Spread.SheetView
        myFps2.Sheets.Add(fpS2)
        Dim fpu As fp유틸 = New fp유틸(myFps2)
        ' Clone gives fpu its own arrays, so nothing fp정의 changes in them reaches f전표.
        fpu.spFIELD = DirectCast(f전표.spFIELD.Clone, System.String(,))
        fpu.spEXTEND = DirectCast(f전표.spEXTEND.Clone, System.String(,))
        fpu.fp정의(False, True)
        fpUTIL.fp내용복사(Fps전표, fpS2)
        If ck품목가나다순인쇄.Checked = True Then
            ' The sort runs only when both key columns resolve to a position, because pos returns
            ' -1 for a missing column.
            If f전표.pos("", False, True) > -1 AndAlso f전표.pos("", False, True) > -1 Then
                ' Two ascending keys use the default comparer. The first key orders the rows, the
                ' second breaks ties, and all rows take part.
                Dim vsort As FarPoint.Win.Spread.SortInfo() = New FarPoint.Win.Spread.SortInfo(1) {}
                vsort(0) = New FarPoint.Win.Spread.SortInfo(f전표.pos("", False, True), True, System.Collections.Comparer.Default)
                vsort(1) = New FarPoint.Win.Spread.SortInfo(f전표.pos("", False, True), True, System.Collections.Comparer.Default)
                myFps2.Sheets(0).SortRows(0, myFps2.Sheets(0).RowCount, vsort)
            End If
        End If
#End Region

        ' The bound comes from Fps전표 while the cells come from fpS2, so the loop relies on the
        ' copy holding the same number of rows.
        For vblno As Integer = 0 To Fps전표.RowCount - 1
            Dim v거래종류, v항목번호, vCount, vSano, vITCode, vCDaeNo As Integer
            Dim v일자, v적요, v주문명, v비고, v수량, v옵션, v단가, v금액, v부가세, v규격 As String
            With fpS2
                ' Ids are read through Value. Display fields are read through Text so that they
                ' print as formatted on the slip.
                v거래종류 = .Cells(vblno, f전표.pos("", True, True)).Value
                v항목번호 = .Cells(vblno, f전표.pos("", True, True)).Value
                vCount = .Cells(vblno, f전표.pos("", True, True)).Value
                vSano = .Cells(vblno, f전표.pos("", True, True)).Value
                vITCode = .Cells(vblno, f전표.pos("", True, True)).Value
                vCDaeNo = .Cells(vblno, f전표.pos("", True, True)).Value
                v일자 = .Cells(vblno, f전표.pos("", True, True)).Text
                v적요 = .Cells(vblno, f전표.pos("", True, True)).Text
                v주문명 = .Cells(vblno, f전표.pos("", True, True)).Text
                v비고 = .Cells(vblno, f전표.pos("", True, True)).Text
                v수량 = .Cells(vblno, f전표.pos("", True, True)).Text
                v옵션 = .Cells(vblno, f전표.pos("", True, True)).Text
                v단가 = .Cells(vblno, f전표.pos("", True, True)).Text
                v금액 = .Cells(vblno, f전표.pos("", True, True)).Text
                v부가세 = .Cells(vblno, f전표.pos("", True, True)).Text
                vy2 = v주문명
                v규격 = .Cells(vblno, f전표.pos("", True, True)).Text
            End With

            ' drVAL turns the display text into Decimal for totals and arithmetic, while the
            ' original text is what gets printed.
            Dim v수량2 As Decimal = util.drVAL(v수량, True)
            Dim v옵션2 As Decimal = util.drVAL(v옵션, True)
            Dim v단가2 As Decimal = util.drVAL(v단가, True)
            Dim v금액2 As Decimal = util.drVAL(v금액, True)
            Dim v부가세2 As Decimal = util.drVAL(v부가세, True)

            ' The six conversion strings are filled only for real items when F특수업종 is true.
            ' Otherwise they are cleared, so a previous row's values cannot carry into this row.
            If vITCode > 0 AndAlso MainUt.F특수업종(17) Then
                s철강변환1 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
                s철강변환2 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
                s철강변환3 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
                s철강변환4 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
                s철강변환5 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
                s철강변환6 = ILUTIL.F철강통합_변환(General, vITCode, "", v수량2, v단가2, v금액2, v규격)
            Else
                s철강변환1 = "" : s철강변환2 = "" : s철강변환3 = "" : s철강변환4 = "" : s철강변환5 = "" : s철강변환6 = ""
            End If
            ' Transaction kinds 5, 6, 11 and 12 are skipped in the totals, and every other kind
            ' adds to them. A row with quantity 3, amount 30000 and tax 3000 adds 3, 30000 and
            ' 3000.
            Select Case v거래종류
                Case 5, 6, 11, 12
                Case Else
                    vgsu += v수량2 : vgdan += v금액2 : vgagm += v부가세2 : vgban += util.drVAL(s철강변환2, True) : vgban3 += util.drVAL(s철강변환5, True)
            End Select

            ' Rows with an item code of 0 or less can still count in the totals but print no row.
            If vITCode > 0 Then
                With frm인쇄.fp.Sheets(0)
                    .RowCount += 1
                    Dim vrow As Integer = .RowCount - 1
                    For i As Integer = 0 To frm인쇄.spFIELD.GetUpperBound(0)
                        ' The alignment marker stored from catalogue column 4 decides left or
                        ' right alignment for each cell.
                        If frm인쇄.spFIELD(i, 1) = "" Then
                            .Cells(vrow, i).HorizontalAlignment = CellHorizontalAlignment.Left
                        Else
                            .Cells(vrow, i).HorizontalAlignment = CellHorizontalAlignment.Right
                        End If
                        Dim vfld As String = frm인쇄.spFIELD(i, 3)
                        Select Case vfld
                            Case ""
                                .Cells(vrow, i).Text = util.YEAR4(mDate)
                            Case ""
                                .Cells(vrow, i).Text = util.STRT(mDate, "", "")
                            Case ""
                                .Cells(vrow, i).Text = vITCode
                            Case ""
                                .Cells(vrow, i).Text = ItemUT.F대분류명(General, vCDaeNo, 0)
                            Case ""
                                .Cells(vrow, i).Text = v일자
                            ' In the cfgFWORK branch the text is printed from character 10 onward,
                            ' so "123456789ABC" prints as "ABC".
                            Case "", ""
                                If config.cfgFWORK = 38 Then
                                    .Cells(vrow, i).Text = util.SUBS(v적요, 10, 10000000)
                                Else
                                    .Cells(vrow, i).Text = v적요
                                End If
                            Case ""
                            Case "", ""
                                .Cells(vrow, i).Text = v주문명
                            Case "", ""
                                .Cells(vrow, i).Text = v옵션
                            Case ""
                                .Cells(vrow, i).Text = v주문명
                            Case "", ""
                                .Cells(vrow, i).Text = v수량
                            Case ""
                                ' The price columns stay blank unless ck단가금액 is checked.
                                If ck단가금액.Checked Then .Cells(vrow, i).Text = v단가
                            Case ""
                                If vITCode > 0 AndAlso ck단가금액.Checked AndAlso v단가2 <> 0 Then
                                    ' When the item lookup returns 0, the price is divided by 1.1
                                    ' before TRA formats it, so 11000 prints as 10000.
                                    If ItemUT.ItemReadFast(General, "", vITCode, False, False) = 0 Then
                                        .Cells(vrow, i).Text = util.TRA(v단가2 / 1.1, config.xxPICPR, "", -1, -1)
                                    Else
                                        .Cells(vrow, i).Text = util.TRA(v단가2, config.xxPICPR, "", -1, -1)
                                    End If
                                End If
                            Case ""
                                If ck단가금액.Checked Then .Cells(vrow, i).Text = v금액
                            Case ""
                                If ck단가금액.Checked Then .Cells(vrow, i).Text = v부가세
                            Case ""
                                ' The amount and the tax are added before formatting: 30000 + 3000
                                ' prints as 33000 in the xxPICGUM format, trimmed.
                                If ck단가금액.Checked Then .Cells(vrow, i).Text = util.TRG(v금액2 + v부가세2, config.xxPICGUM, "").Trim
                            Case ""
                                .Cells(vrow, i).Text = ItemUT.ItemReadFast(General, "", vITCode, False, False)
                            Case ""
                                .Cells(vrow, i).Text = ItemUT.ItemReadFast(General, "", vITCode, False, False)
                            Case ""
                                .Cells(vrow, i).Text = ItemUT.ItemReadFast(General, "", vITCode, False, False)
                            Case ""
                                .Cells(vrow, i).Text = ItemUT.ItemReadFast(General, "", vITCode, False, False)
                            Case ""  '//번호
                                ' vgno advances only when a numbering column is filled. The
                                ' numbers therefore count printed item rows, padded by drSTR to
                                ' width 4.
                                vgno += 1 : .Cells(vrow, i).Text = util.drSTR(vgno, 4)
                            Case ""
                                .Cells(vrow, i).Text = v비고
                            Case ""
                                .Cells(vrow, i).Text = ""
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case "", ""  '//규격/옵션분리
                                ' F자유규격 returns an array; part 0 or part 1 is printed depending on
                                ' which key matched.
                                Dim s1 As String = v적요, s2 As String = v주문명
                                If vfld = "" Then
                                    .Cells(vrow, i).Text = MainUt.F자유규격(s1, s2)(0)
                                Else
                                    .Cells(vrow, i).Text = MainUt.F자유규격(s1, s2)(1)
                                End If
                            Case "", "", ""
                                ' 총수량 from the item lookup and the row quantity feed Ea2Box. The
                                ' two Ea2Box variants differ only in the last flag, and the third
                                ' key prints 총수량 in the xxPICEA format.
                                Dim 총수량 As Decimal = ItemUT.ItemReadFast(General, "", vITCode, False, False)
                                Select Case vfld
                                    Case ""
                                        .Cells(vrow, i).Text = MainUt.Ea2Box(총수량, v수량2, True, 0, 0, False)
                                    Case ""
                                        .Cells(vrow, i).Text = MainUt.Ea2Box(총수량, v수량2, True, 0, 0, True)
                                    Case ""
                                        .Cells(vrow, i).Text = util.TRA(총수량, config.xxPICEA, "", -1, -1)
                                End Select
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            Case ""
                                .Cells(vrow, i).Text = util.TRA(ItemUT.ItemReadFast(General, "", vITCode, False, False), config.xxPICPR, "", -1, -1)
                            ' This Case value is computed from config.SaName at run time, and the
                            ' matching column prints the SaReadFast result for vSano.
                            Case config.SaName("")
                                .Cells(vrow, i).Text = DBUtil.SaReadFast(General, "", vSano, True)
                            Case ""
                                .Cells(vrow, i).Text = util.drSPLIT(v주문명, "", 2, 1000)(0)
                            Case ""
                                .Cells(vrow, i).Text = ILUTIL.F적요공백_뒤(v주문명)
                            Case ""
                                .Cells(vrow, i).Text = s철강변환2
                            Case ""
                                .Cells(vrow, i).Text = s철강변환3
                            Case ""
                                .Cells(vrow, i).Text = s철강변환4
                            Case ""
                                .Cells(vrow, i).Text = s철강변환5
                            Case ""
                                .Cells(vrow, i).Text = s철강변환1
                            Case ""
                                .Cells(vrow, i).Text = s철강변환6
                        End Select
                    Next i
                End With
            End If
        Next vblno
        ' The database is no longer needed once every row is filled, since the totals come from
        ' the running sums.
        Finally
            General.Close()
        End Try

        '//합계표시 //20090702
        '//부가세 단위 PICGUM
        With frm인쇄.fp.Sheets(0)
            ' The totals row is appended directly after the last printed item row.
            .RowCount += 1 : Dim vRow As Integer = .RowCount - 1
            ' This branch writes the quantity total to fixed column 6 and the amount total to the
            ' last column. It also puts supply, tax and grand totals in header rows 4 to 6, so
            ' 100000 and 10000 give 110000 in row 6.
            If config.cfgFWORK = 38 Then
                .Cells(vRow, 4).Text = ""
                .Cells(vRow, 6).Text = util.TRG(vgsu, config.xxPICGUM, "") : .Cells(vRow, 6).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(vRow, .ColumnCount - 1).Text = util.TRG(vgdan, config.xxPICGUM, "") : .Cells(vRow, .ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(4, 0).Text = "" & util.TRG(vgdan, config.xxPICGUM, "") & ""
                .Cells(5, 0).Text = "" & util.TRG(vgagm, config.xxPICGUM, "") & ""
                .Cells(6, 0).Text = "" & util.TRG(vgdan + vgagm, config.xxPICGUM, "") & ""
            Else
                ' The label from cfgFORROW_EMP is used only when it is longer than one character
                ' after trimming.
                If config.cfgFORROW_EMP.Trim.Length <= 1 Then
                    .Cells(vRow, 1).Text = ""
                Else
                    .Cells(vRow, 1).Text = config.cfgFORROW_EMP
                End If
                ' P합계표시 runs after the 60 extra rows are added, so it works on the enlarged sheet,
                ' starting from row 9.
                .RowCount += 60
                Call frm인쇄.P합계표시(False, False, "", 9, False, 1, False)
                ' When ck합계표시 is unchecked, header rows 4 to 6 show zero formatted with xxPICGUM
                ' instead of the sums.
                If ck합계표시.Checked Then
                    .Cells(4, 0).Text = "" & util.TRG(vgdan, config.xxPICGUM, "") & ""
                    .Cells(5, 0).Text = "" & util.TRG(vgagm, config.xxPICGUM, "") & ""
                    .Cells(6, 0).Text = "" & util.TRG(vgdan + vgagm, config.xxPICGUM, "") & ""
                Else
                    .Cells(4, 0).Text = "" & util.TRG(0, config.xxPICGUM, "") & ""
                    .Cells(5, 0).Text = "" & util.TRG(0, config.xxPICGUM, "") & ""
                    .Cells(6, 0).Text = "" & util.TRG(0, config.xxPICGUM, "") & ""
                End If
            End If

            ' A 1-pixel right and bottom line on every cell from row 8 to the last row, padding
            ' rows included, draws the grid.
            .Cells(8, 0, .RowCount - 1, .ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, False, True, True)
        End With
        ' When ck적요 is checked and that column exists, its caption is overwritten in both the
        ' column header and row 8.
        If ck적요.Checked AndAlso frm인쇄.pos체크("", True) > -1 Then
            frm인쇄.fp.Sheets(0).ColumnHeader.Cells(0, frm인쇄.pos("", True)).Text = ""
            frm인쇄.fp.Sheets(0).Cells(8, frm인쇄.pos("", True)).Text = ""
        End If
        ' The cursor is reset before printing or before the modal preview opens.
        Me.Cursor = Cursors.Arrow

        ' is즉시인쇄 chooses direct printing. Otherwise ShowDialog opens the preview and blocks until
        ' it is closed.
        If is즉시인쇄 Then
            frm인쇄.F즉시인쇄()
        Else

            frm인쇄.ShowDialog()
        End If

    End Sub

End Class
