Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Public Class frmEDI
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Turns the imported order sheet in Fp외부 into one row per ordered item. It then resolves
    ''' customer, item and employee codes against the lookup caches, fills in default transaction
    ''' types, dates and numbers, and appends problem markers to cells. Last, it recalculates price,
    ''' amount and VAT. One connection is opened here, used for the item and price lookups, and
    ''' closed before the two follow-up routines run.
    ''' </summary>
    Private Sub EDI수주입고처리()

        ' The wait cursor is set before any work starts; the Finally restores the arrow cursor on
        ' both exits (the early Exit Sub when no orders exist and the normal end).
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim con As OleDbConnection = New OleDbConnection(config.ConnStr)

        Dim 전표순번 As Integer
        Dim BIIDAY, BMIN, ONo As Long
        Dim cmd As OleDbCommand
        Dim PCode2, NowI_Code, 거래처No, 창고, 입고거래처코드, appPcode, NowCnt As Integer
        Dim UnitCost, 수주단가_Pos, 수주금액_Pos, 부가세_Pos As Decimal
        Dim 환산단위 As String
        Dim 품목pCode As ArrayList

        ' One open connection is shared by 주요정보불러옴, ItemUT.ItemReadFast, ILUTIL.PriceConv and the
        ' VAT reads below, and the Finally closes it on every exit.
        con.Open()
        Try

        cmd = con.CreateCommand
        ' These setup calls run before the sheet is touched, and 주요정보불러옴 receives the already open
        ' connection; the caches searched later are used only after these calls.
        Module_Cursur_Position()
        주요정보불러옴(con)
        Module_text_allsetting()

        Dim TIOSH As New TIOSHEET
        ' Numeric keys are parsed as Long and only searched in the caches when they are no greater
        ' than this, so a key such as 3000000000 is never looked up and its index stays -1.
        Dim MaxKey As Integer = Integer.MaxValue
        품목pCode = New ArrayList

        Dim i, i1, RowCnt As Integer
        ' J_Code0, J_Code1, J_Code2 and J_Code4 hold cache row indexes for customer, CMS code,
        ' item and employee. They are reset to -1 for every row, and -1 meaning not found is what
        ' triggers the warning markers later.
        Dim J_Code0 As Integer
        Dim J_Code1 As Integer
        Dim J_Code2 As Integer
        Dim J_Code4 As Integer
        Dim 거래처카드사업번호 As String
        Dim m1 As String
        ' True only while the first row of the main loop is processed, so that row is exempt from
        ' the blank-row cut-off check.
        Dim OkSts As Boolean = True
        ' Lets the first row that gets an automatic number set the comparison keys without
        ' advancing 전표순번.
        Dim 첫행여부 As Boolean
        Dim Bill_No As Long
        Dim 사원코드key As Long
        Dim OcxCode As Long
        Dim m2 As String
        Dim 거래처코드 As String
        Dim CMSCode As String
        Dim k4 As String
        ' Number of original data rows below header row 0. Fixing it before rows are appended
        ' keeps the explode loop from revisiting new rows and lets RemoveRows delete exactly the
        ' originals.
        Dim cnt1 As Integer = 0
        Dim RowCnt1 As Integer

        ' Row 0 of this sheet is a header row whose quantity columns carry item codes, and data
        ' starts at row 1.
        Dim SPR1 As FarPoint.Win.Spread.SheetView = Fp외부.Sheets(0)
        With SPR1


            ' The explode step runs only when the sheet has rows and the 품목코드 column exists (the
            ' False, False lookup gives -1 when absent); otherwise processing goes straight to
            ' column trimming and per-row checks.
            If .RowCount > 0 AndAlso ColInfo.pos("품목코드", False, False) > -1 Then


                ' The sheet is cut at the first row whose three key columns are all blank, and
                ' that blank row is kept as the last row; e.g. if row 5 is the first blank one,
                ' RowCount becomes 6.
                For RowCnt = 0 To .RowCount - 1
                    If .Cells(RowCnt, ColInfo.pos("운송비", True, True)).Text.Trim = "" And .Cells(RowCnt, ColInfo.pos("선적내역", True, True)).Text.Trim = "" And .Cells(RowCnt, ColInfo.pos("보험료", True, True)).Text.Trim = "" Then
                        .RowCount = RowCnt + 1
                        Exit For
                    End If
                Next
                ' A count of 1 or less means only row 0 is left, so there is nothing to import and
                ' the routine returns.
                If .RowCount <= 1 Then
                    MsgBox("EDI수주건이 존재하지 않습니다.")
                    Exit Sub
                End If


                ' Reads item codes from header row 0, going right from the column keyed
                ' "2009-12-03" up to column 200. A 10-character text is kept as is, an 8-character
                ' text goes through util.YEAR4, and any other length ends the list, so list entry
                ' n belongs to column start + n.
                For i1 = ColInfo.pos("2009-12-03", True, True) To 200
                    If .Cells(0, i1).Text.Trim.Length = 10 Then
                        품목pCode.Add(.Cells(0, i1).Text.Trim)
                    ElseIf .Cells(0, i1).Text.Trim.Length = 8 Then
                        품목pCode.Add(util.YEAR4(.Cells(0, i1).Text.Trim))
                    Else : Exit For
                    End If
                Next i1


                cnt1 = .RowCount - 1

                ' Columns 0 through the 개수 column become text cells before header values are
                ' copied into new rows.
                .Columns(0, ColInfo.pos("개수", True, True)).CellType = util_Farpoint.TxtCell


                ' Each original data row produces one new row per non-zero quantity cell. For
                ' example, quantities 0, 5 and 3 in three item columns give two new rows carrying
                ' the second and third header codes with 수주수량 5 and 3.
                For RowCnt = 1 To cnt1

                    ' The loop walks columns from the one keyed "2009-12-08", but the list index
                    ' below is taken relative to the column keyed "2009-12-03", so the distance
                    ' between those two columns decides which header code pairs with each
                    ' quantity.
                    For i1 = ColInfo.pos("2009-12-08", True, True) To ColInfo.pos("2009-12-08", True, True) + 품목pCode.Count - 1

                        m1 = .Cells(RowCnt, i1).Text

                        ' Only cells that util.drVAL reads as non-zero produce a row.
                        If util.drVAL(m1, True) <> 0 Then

                            k4 = CStr(품목pCode.Item(i1 - ColInfo.pos("2009-12-03", True, True)))


                            ' New rows are appended at the bottom, after all cnt1 originals, so
                            ' their indexes never overlap the rows still being read.
                            .RowCount += 1

                            RowCnt1 = .RowCount - 1
                            ' Copies every column before the 7월 column from the source row, giving
                            ' each new line the same order header fields.
                            For i = 0 To ColInfo.pos("7월", True, True) - 1

                                .Cells(RowCnt1, i).Text = .Cells(RowCnt, i).Text


                            Next

                            .Cells(RowCnt1, ColInfo.pos("내부코드", True, True)).Text = k4
                            .Cells(RowCnt1, ColInfo.pos("수주수량", True, True)).Text = m1
                        End If

                    Next
                Next


                ' Removes the original rows 1 to cnt1, leaving header row 0 followed only by the
                ' exploded lines; if no quantity was non-zero, only the header remains.
                .RemoveRows(1, cnt1)

                ' Three sort keys (코드, 3월, 4월, all ascending) are applied to rows 1 onward,
                ' leaving row 0 in place. This puts rows with equal keys next to each other, and
                ' the automatic numbering further down compares each row only with the previous
                ' one.
                Dim sort5(2) As FarPoint.Win.Spread.SortInfo
                sort5(0) = New FarPoint.Win.Spread.SortInfo(ColInfo.pos("코드", True, True), True, System.Collections.Comparer.Default)

                sort5(1) = New FarPoint.Win.Spread.SortInfo(ColInfo.pos("3월", True, True), True, System.Collections.Comparer.Default)
                sort5(2) = New FarPoint.Win.Spread.SortInfo(ColInfo.pos("4월", True, True), True, System.Collections.Comparer.Default)
                .SortRows(1, .RowCount - 1, sort5)
            End If
            ' Setting ColumnCount to the 가격 column's index drops that column and every column to
            ' its right.
            .ColumnCount = ColInfo.pos("가격", True, True)

            .Columns(0, .ColumnCount - 1).CellType = util_Farpoint.TxtCell
            .Columns(0, .ColumnCount - 1).Font = New Font("Verdana", 9, FontStyle.Regular, GraphicsUnit.Point)
            ' Per-pass state is reset before the main loop: the last seen 전표번호 text, the
            ' first-numbered-row flag and the first-row flag.
            m2 = ""
            첫행여부 = True
            OkSts = True

            ' This second cut-off uses customer code, 구분코드 and the card business number, and it
            ' also runs when the explode step was skipped; as before, the first blank row is kept.
            For i1 = 0 To .RowCount - 1
                If .Cells(i1, ColInfo.pos("거래처코드", True, True)).Text.Trim = "" And .Cells(i1, ColInfo.pos("구분코드", True, True)).Text.Trim = "" And .Cells(i1, ColInfo.pos("거래처카드사업번호", True, True)).Text.Trim = "" Then
                    .RowCount = i1 + 1
                    Exit For
                End If
            Next


            ' The progress maximum is the trimmed row count, and NowCnt counts rows as they are
            ' processed.
            PBar1.Maximum = .RowCount
            NowCnt = 0
            For RowCnt = 0 To .RowCount - 1
                NowCnt += 1
                ' Bill_No is read from 수주번호 before this row is modified, and it is compared
                ' further down with BIIDAY, the 기준일자 value stored from the previous numbered row.
                Bill_No = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("수주번호", True, True)).Text, True))

                ' From the second row onward, a row with all three key columns blank ends
                ' processing and becomes the last row.
                If OkSts = False Then
                    If .Cells(RowCnt, ColInfo.pos("거래처코드", True, True)).Text.Trim = "" And .Cells(RowCnt, ColInfo.pos("구분코드", True, True)).Text.Trim = "" And .Cells(RowCnt, ColInfo.pos("거래처카드사업번호", True, True)).Text.Trim = "" Then
                        .RowCount = RowCnt + 1
                        Exit For
                    End If
                End If

                J_Code0 = -1
                J_Code1 = -1
                J_Code2 = -1
                J_Code4 = -1


                ' CMS승인번호 is set to 0 on every processed row before any lookups.
                .Cells(RowCnt, ColInfo.pos("CMS승인번호", True, True)).Value = 0

                거래처카드사업번호 = .Cells(RowCnt, ColInfo.pos("거래처카드사업번호", True, True)).Text.Trim
                거래처코드 = .Cells(RowCnt, ColInfo.pos("거래처코드", True, True)).Text.Trim


                CMSCode = .Cells(RowCnt, ColInfo.pos("CMS사업번호", True, True)).Text.Trim


                ' With the checkbox on, both codes pass through util.STRT with "-" and "" before
                ' lookup, so the cache keys must be in that same form.
                If ck거래처사업번호연동.Checked Then
                    거래처코드 = util.STRT(거래처코드, "-", "")


                    CMSCode = util.STRT(CMSCode, "-", "")
                End If

                If 거래처코드 <> "" Then
                    ' The returned index is -1 when no cache row matches, and in that case the
                    ' CMS거래처코드 cell is left untouched.
                    J_Code0 = 거래처Cache.Find(거래처코드)
                    If J_Code0 > -1 Then

                        ' The scan goes forward from the found index only while rows keep the same
                        ' 거래처코드, and it takes the first row whose 사업번호 equals the card business
                        ' number. If none matches, J_Code0 keeps the index Find returned.
                        If ck효성CMS.Checked Then
                            For i = J_Code0 To 거래처Cache.Count - 1
                                With CType(거래처Cache.Item(i), System.Data.DataRowView)
                                    If .Item("거래처코드") <> 거래처코드 Then Exit For
                                    If (.Item("사업번호") = 거래처카드사업번호) Then
                                        J_Code0 = i
                                        Exit For
                                    End If
                                End With

                            Next
                        End If

                        ' CMS거래처코드 receives the 본점코드 of the chosen customer cache row.
                        .Cells(RowCnt, ColInfo.pos("CMS거래처코드", True, True)).Value = 거래처Cache.Item(J_Code0).Item("본점코드")

                    End If
                End If

                .Cells(RowCnt, ColInfo.pos("본사사업번호", True, True)).Value = 0
                If CMSCode <> "" Then
                    ' A matched CMS code sets J_Code1, which later also decides the default
                    ' transaction type for menu choices 5, 6 and 9.
                    J_Code1 = 거래처Cache.Find(CMSCode)
                    If J_Code1 > -1 Then
                        .Cells(RowCnt, ColInfo.pos("출고처코드", True, True)).Value = 거래처Cache.Item(J_Code1).Item("본점코드")

                    End If
                End If

                .Cells(RowCnt, ColInfo.pos("본점코드", True, True)).Value = 0
                ' An item lookup happens only when 지점코드 is non-blank. With ck품목내부코드연동 on, the key
                ' is the number in 품목내부코드; otherwise it is the 지점코드 text itself.
                If .Cells(RowCnt, ColInfo.pos("지점코드", True, True)).Text.Trim <> "" Then
                    If ck품목내부코드연동.Checked Then
                        OcxCode = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("품목내부코드", True, True)).Text.Trim, True))


                        If OcxCode <= MaxKey Then

                            J_Code2 = 품목코드Cache.Find(OcxCode)


                        End If
                    Else
                        J_Code2 = 품목코드Cache.Find(.Cells(RowCnt, ColInfo.pos("지점코드", True, True)).Text.Trim)


                    End If


                    If J_Code2 > -1 Then

                        ' PCode2 is written to the PCode cell and read back from that cell before
                        ' price conversion. A row whose item is not found here keeps whatever its
                        ' PCode cell already held.
                        PCode2 = CType(품목코드Cache.Item(J_Code2).Item("본점코드"), Integer)


                        .Cells(RowCnt, ColInfo.pos("PCode", True, True)).Value = PCode2


                        ' The unit cost is read from the item record only when cfgFJUNINP12 is 4
                        ' and pRptNomal is set, and it is formatted with the xxPICPR picture.
                        If config.cfgFJUNINP12 = 4 AndAlso pRptNomal Then
                            .Cells(RowCnt, ColInfo.pos("단가ReadCode", True, True)).Value = util.TRA(CDec(ItemUT.ItemReadFast(con, "UNITCOST", PCode2, False, False)), config.xxPICPR, "", -1, -1).Trim

                        End If
                    End If
                End If


                .Cells(RowCnt, ColInfo.pos("내부사원No0", True, True)).Value = 0
                ' An employee lookup happens only when 내부사원번호 is non-blank. The numeric key is
                ' used when ck사원내부코드연동 is on, otherwise the trimmed text.
                If .Cells(RowCnt, ColInfo.pos("내부사원번호", True, True)).Text.Trim <> "" Then
                    If ck사원내부코드연동.Checked Then
                        사원코드key = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("내부사원번호", True, True)).Text.Trim, True))
                        If 사원코드key <= MaxKey Then

                            J_Code4 = 사원번호Cache.Find(사원코드key)
                        End If
                    Else : J_Code4 = 사원번호Cache.Find(.Cells(RowCnt, ColInfo.pos("내부사원번호", True, True)).Text.Trim)

                    End If


                    If J_Code4 > -1 Then
                        .Cells(RowCnt, ColInfo.pos("내부사원번호0", True, True)).Value = 사원번호Cache.Item(J_Code4).Item("본점코드")

                    End If

                End If
                ' Defaults are filled only when 전표구분 I/O reads as 0. Menu choice = SelectedIndex +
                ' 1: choices 1 to 4 are written as is (index 2 writes 3), and 5, 6 and 9 write
                ' different values depending on whether the CMS code was found. With nothing
                ' selected, the index is -1, the choice is 0 and Case Else writes 3.
                If util.drVAL(.Cells(RowCnt, ColInfo.pos("전표구분 I/O", True, True)).Text, True) = 0 Then
                    Select Case cb기본계정.SelectedIndex + 1
                        Case 1, 2, 3, 4
                            .Cells(RowCnt, ColInfo.pos("I/O", True, True)).Text = (cb기본계정.SelectedIndex + 1)
                        Case 5
                            If J_Code1 > -1 Then
                                .Cells(RowCnt, ColInfo.pos("자전4", True, True)).Text = 23

                            Else
                                .Cells(RowCnt, ColInfo.pos("입출고구분2", True, True)).Text = 4


                            End If

                            ' The sign of the value in 전표구분 I/O2 is reversed and stored in 전표구분
                            ' I/O.
                            .Cells(RowCnt, ColInfo.pos("전표구분 I/O", True, True)).Text = (util.drVAL(.Cells(RowCnt, ColInfo.pos("전표구분 I/O2", True, True)).Text, True) * -1)


                        Case 6
                            If J_Code1 > -1 Then
                                .Cells(RowCnt, ColInfo.pos("내부코드10", True, True)).Text = 22
                            Else

                                .Cells(RowCnt, ColInfo.pos("거래처CMS변환", True, True)).Text = 3
                            End If

                            .Cells(RowCnt, ColInfo.pos("전표구분 I/D", True, True)).Text = (util.drVAL(.Cells(RowCnt, ColInfo.pos("전표구분 I/O4", True, True)).Text, True) * -1)
                        Case 7
                            .Cells(RowCnt, ColInfo.pos("전표구분 I/O5", True, True)).Text = 17

                        Case 8
                            .Cells(RowCnt, ColInfo.pos("전표구분 I/O6", True, True)).Text = 18

                        Case 9
                            If J_Code1 > -1 Then
                                .Cells(RowCnt, ColInfo.pos("전표구분 I/O7", True, True)).Text = 27
                            Else
                                .Cells(RowCnt, ColInfo.pos("전표구분 승인번호", True, True)).Text = 10

                            End If
                        Case 10
                            .Cells(RowCnt, ColInfo.pos("전표구분 I/O8", True, True)).Text = 13

                        Case 11
                            .Cells(RowCnt, ColInfo.pos("구분코드 I/O9", True, True)).Text = 21

                        Case 12
                            .Cells(RowCnt, ColInfo.pos("수정전체단가BYTE", True, True)).Text = 15

                        Case 13
                            .Cells(RowCnt, ColInfo.pos("C10", True, True)).Text = 16

                        Case 14
                            .Cells(RowCnt, ColInfo.pos("한글거래처_Combo1", True, True)).Text = 20

                        Case Else
                            .Cells(RowCnt, ColInfo.pos("한글거래처_Combo1", True, True)).Text = 3

                    End Select
                End If

                ' Column1 is cleared before this row's checks.
                .Cells(RowCnt, ColInfo.pos("Column1", True, True)).Text = ""
                ' The 구분코드 group decides which lookups must have succeeded. Each failed check
                ' appends a comma-prefixed marker and greys a cell, and because text is appended,
                ' one row can collect several markers.
                Select Case util.drVAL(.Cells(RowCnt, ColInfo.pos("구분코드", True, True)).Text, True)
                    Case 1, 2, 3, 4, 13, 14, 16, 21, 17, 18, 19, 24, 25, 27, 32, 98
                        If J_Code0 = -1 Or .Cells(RowCnt, ColInfo.pos("거래처코드 출고처코드", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("거래처설정", True, True)).Text &= ",거래처?"
                            .Cells(RowCnt, ColInfo.pos("거래처코드", True, True)).ForeColor = Color.Silver
                        End If

                        If J_Code4 = -1 AndAlso util.drVAL(.Cells(RowCnt, ColInfo.pos("본사사업번호", True, True)).Text.Trim, True) > 0 Then
                            .Cells(RowCnt, ColInfo.pos("출고처문제", True, True)).Text &= ",본사사업번호?"
                            .Cells(RowCnt, ColInfo.pos("출고처코드거래처코드", True, True)).ForeColor = Color.Silver
                        End If
                        ' The item check is skipped entirely while ck효성CMS is on.
                        If Not ck효성CMS.Checked And (J_Code2 = -1 Or .Cells(RowCnt, ColInfo.pos("지점코드내부코드전표CMS변환", True, True)).Text.Trim = "") Then


                            .Cells(RowCnt, ColInfo.pos("지점코드거래처comcode", True, True)).Text &= ",품목?"
                            .Cells(RowCnt, ColInfo.pos("지점코드거래처비고", True, True)).ForeColor = Color.Silver
                        End If

                    Case 5, 6, 9
                        If J_Code0 = -1 Or .Cells(RowCnt, ColInfo.pos("내부코드0", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("거래처비고", True, True)).Text &= ",거래처?"
                            .Cells(RowCnt, ColInfo.pos("거래처Code", True, True)).ForeColor = Color.Silver
                        End If

                    ' These codes need no lookup checks.
                    Case 7, 8, 11, 12, 29, 30
                    Case 10, 15, 99
                        If J_Code2 = -1 Or .Cells(RowCnt, ColInfo.pos("전표구분I/O", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("내부코드0자재코드claim", True, True)).Text &= ",품목코드?"
                            .Cells(RowCnt, ColInfo.pos("품목코드거래처CMS사업번호", True, True)).ForeColor = Color.Silver
                        End If

                        ' For these codes, 거래처합계횟수C36 is set to 0 and 거래처전금액 is emptied after the
                        ' item check.
                        .Cells(RowCnt, ColInfo.pos("거래처합계횟수C36", True, True)).Value = 0

                        .Cells(RowCnt, ColInfo.pos("거래처전금액", True, True)).Value = ""

                    Case 20, 22, 23, 26, 28, 31
                        If J_Code0 = -1 Or .Cells(RowCnt, ColInfo.pos("거래처코드", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("거래처설정", True, True)).Text &= ",거래처?"
                            .Cells(RowCnt, ColInfo.pos("거래처코드C10", True, True)).ForeColor = Color.Silver
                        End If
                        If J_Code1 = -1 Or .Cells(RowCnt, ColInfo.pos("품목코드COM코드상위코드", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("품목코드claim통장", True, True)).Text &= ",비용코드?"
                            .Cells(RowCnt, ColInfo.pos("비용코드상위코드", True, True)).ForeColor = Color.Silver
                        End If

                        If J_Code2 = -1 Or .Cells(RowCnt, ColInfo.pos("전표구분I/O", True, True)).Text.Trim = "" Then
                            .Cells(RowCnt, ColInfo.pos("품목코드COM코드상위코드", True, True)).Text &= ",품목코드?"
                            .Cells(RowCnt, ColInfo.pos("전표구분I/O", True, True)).ForeColor = Color.Silver
                        End If
                    ' Any code not listed above gets ",구축문의", including a blank or non-numeric
                    ' 구분코드 that reads as 0.
                    Case Else
                        .Cells(RowCnt, ColInfo.pos("기타1", True, True)).Text &= ",구축문의"

                        .Cells(RowCnt, ColInfo.pos("구분코드기타1", True, True)).ForeColor = Color.Silver



                End Select


                ' Codes 15 and 16 switch ckSet처리 on, and nothing in this routine switches it off
                ' again.
                Select Case util.drVAL(.Cells(RowCnt, ColInfo.pos("구분코드", True, True)).Text, True)
                    Case 15, 16
                        ckSet처리.Checked = True
                End Select
                ' When 전표날짜 is blank and automatic dating is on or pRptNomal is set, 기준일자 is
                ' filled from dt1 through util.DTOC4.
                If (pRptNomal Or ck전표날짜자동부여.Checked) AndAlso .Cells(RowCnt, ColInfo.pos("전표날짜", True, True)).Text.Trim = "" Then
                    .Cells(RowCnt, ColInfo.pos("전표날짜", True, True)).CellType = util_Farpoint.TxtCell
                    .Cells(RowCnt, ColInfo.pos("기준일자", True, True)).Text = util.DTOC4(dt1.Value, False)
                End If
                ' For rows needing an automatic number, 전표순번 advances when this row's keys differ
                ' from the previous numbered row's keys: Bill_No against BIIDAY, 전표번호 against BMIN
                ' and, for Bill_No 19, 22 or 23, also 수주번호 against ONo.
                If (pRptNomal Or ck전표번호자동부여.Checked) AndAlso .Cells(RowCnt, ColInfo.pos("전표번호", True, True)).Text.Trim = "" Then

                    If 첫행여부 Then
                        첫행여부 = False
                    ElseIf BIIDAY <> Bill_No OrElse BMIN <> util.drVAL(.Cells(RowCnt, ColInfo.pos("전표번호", True, True)).Text, True) OrElse ((Bill_No = 23 Or Bill_No = 19 Or Bill_No = 22) AndAlso ONo <> CDbl(.Cells(RowCnt, ColInfo.pos("수주번호", True, True)).Text)) Then

                        전표순번 += 1
                    End If

                    If m2 <> .Cells(RowCnt, ColInfo.pos("전표번호", True, True)).Text Then
                        m2 = .Cells(RowCnt, ColInfo.pos("전표번호", True, True)).Text
                    End If
                    .Cells(RowCnt, ColInfo.pos("수주번호", True, True)).Text = "거래"
                    ' This row's keys are stored for comparison with the next numbered row.
                    ' Because of the earlier sort, rows with equal keys arrive next to each other.
                    BIIDAY = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("기준일자", True, True)).Text, True))
                    BMIN = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("전표번호", True, True)).Text, True))
                    ONo = CLng(util.drVAL(.Cells(RowCnt, ColInfo.pos("수주번호", True, True)).Text, True))
                End If


                ' The 출고처코드 text is passed through util.STRT for "-", "KT", "NTT", "dr", "cj" and
                ' "건" in that order, and the result goes to 출고처코드품명.
                m1 = .Cells(RowCnt, ColInfo.pos("출고처코드", True, True)).Text


                m1 = util.STRT(m1, "-", "")

                m1 = util.STRT(m1, "KT", "")
                m1 = util.STRT(m1, "NTT", "")
                m1 = util.STRT(m1, "dr", "")
                m1 = util.STRT(m1, "cj", "")
                m1 = util.STRT(m1, "건", "")


                .Cells(RowCnt, ColInfo.pos("출고처코드품명", True, True)).Text = m1
                ' A 기준일자 that util.F날짜오류체크 rejects gets the ",날짜오류?" marker.
                If Not util.F날짜오류체크(.Cells(RowCnt, ColInfo.pos("기준일자", True, True)).Text, True) Then
                    .Cells(RowCnt, ColInfo.pos("날짜오류", True, True)).Text &= ",날짜오류?"
                    .Cells(RowCnt, ColInfo.pos("날짜오류C1", True, True)).ForeColor = Color.Silver

                End If

                ' Both calculation branches below need PCode2 greater than 0, so rows without an
                ' item code get no price calculation.
                PCode2 = CInt(.Cells(RowCnt, ColInfo.pos("PCode", True, True)).Value)

                ' First branch: runs when conversion is enabled (pRptNomal or ck단가변환) and 단가변환 is
                ' blank. UnitCost starts from the 수량 cell, the price, amount and VAT fields start
                ' at 0, and 환산단위 is taken through util.SUBS. PriceConv is followed by make금액부가세,
                ' and the results are written back formatted with xxPICPR for price and xxPICGUM
                ' for amount and VAT.
                If (pRptNomal Or ck단가변환.Checked) AndAlso .Cells(RowCnt, ColInfo.pos("단가변환", True, True)).Text.Trim = "" AndAlso PCode2 > 0 Then


                    NowI_Code = CInt(util.drVAL(.Cells(RowCnt, ColInfo.pos("구분코드", True, True)).Text, True))

                    UnitCost = CDec(util.drVAL(.Cells(RowCnt, ColInfo.pos("수량", True, True)).Text, True))
                    수주단가_Pos = 0
                    수주금액_Pos = 0
                    부가세_Pos = 0
                    환산단위 = util.SUBS(.Cells(RowCnt, ColInfo.pos("단가변환환산단위", True, True)).Text, 3, 10000000)



                    거래처No = CInt(.Cells(RowCnt, ColInfo.pos("수주단가_Pos", True, True)).Value)


                    창고 = CInt(.Cells(RowCnt, ColInfo.pos("Bcode_F1", True, True)).Value)


                    입고거래처코드 = CInt(.Cells(RowCnt, ColInfo.pos("창고코드입고처코드", True, True)).Value)

                    ILUTIL.PriceConv(con, 0, 환산단위, NowI_Code, PCode2, 거래처No, UnitCost, 수주단가_Pos, 부가세_Pos, 창고, 입고거래처코드, "", True, False, False, Nothing)


                    ' The item's VAT rate is read for each row and passed to make금액부가세.
                    appPcode = CInt(ItemUT.ItemReadFast(con, "VATRATE", PCode2, False, False))

                    ' For 구분코드 22 and 23, 부서코드 is read from the record found by 창고; for other
                    ' codes it is read from the record found by 거래처No, and only when that number
                    ' is positive.
                    If NowI_Code = 22 Or NowI_Code = 23 Then
                        If 창고 > 0 Then 부서코드 = CInt(DBUtil.GuraeRead("출고처코드", 창고, False, False))

                    Else
                        If 거래처No > 0 Then 부서코드 = CInt(DBUtil.GuraeRead("출고처코드", 거래처No, False, False))
                    End If


                    ILUTIL.make금액부가세(NowI_Code, PCode2, UnitCost, 수주단가_Pos, 수주금액_Pos, 부가세_Pos, 부서코드, appPcode, False, False, True, 0, False)

                    .Cells(RowCnt, ColInfo.pos("수주단가_Pos", True, True)).Text = util.TRA(수주단가_Pos, config.xxPICPR, "", -1, -1)
                    .Cells(RowCnt, ColInfo.pos("수주금액_Pos", True, True)).Text = util.TRA(수주금액_Pos, config.xxPICGUM, "", -1, -1)
                    .Cells(RowCnt, ColInfo.pos("부가세_Pos", True, True)).Text = util.TRA(부가세_Pos, config.xxPICGUM, "", -1, -1)
                ElseIf ColInfo.pos("거래처전금액", False, False) > -1 AndAlso ColInfo.pos("거래처코드80", False, False) > -1 AndAlso .Cells(RowCnt, ColInfo.pos("거래처전금액", True, True)).Text.Trim = "" AndAlso PCode2 > 0 Then
                    UnitCost = CDec(util.drVAL(.Cells(RowCnt, ColInfo.pos("수량", True, True)).Text, True))
                    수주단가_Pos = CDec(util.drVAL(.Cells(RowCnt, ColInfo.pos("수주단가_Pos", True, True)).Text, True))
                    수주금액_Pos = CDec(util.drVAL(.Cells(RowCnt, ColInfo.pos("수주금액_Pos", True, True)).Text, True))
                    NowI_Code = CInt(util.drVAL(.Cells(RowCnt, ColInfo.pos("구분코드", True, True)).Text, True))
                    거래처No = CInt(.Cells(RowCnt, ColInfo.pos("수주단가_Pos", True, True)).Value)


                    창고 = CInt(.Cells(RowCnt, ColInfo.pos("창고코드입고처코드", True, True)).Value)


                    appPcode = CInt(ItemUT.ItemReadFast(con, "VATRATE", PCode2, False, False))
                    If NowI_Code = 22 Or NowI_Code = 23 Then

                        If 창고 > 0 Then
                            부서코드 = CInt(DBUtil.GuraeRead("출고처코드", 창고, False, False))
                        End If
                    Else
                        If 거래처No > 0 Then
                            부서코드 = CInt(DBUtil.GuraeRead("출고처코드", 거래처No, False, False))
                        End If
                    End If

                    ILUTIL.make금액부가세(NowI_Code, PCode2, UnitCost, 수주단가_Pos, 수주금액_Pos, 부가세_Pos, 부서코드, appPcode, False, False, True, 0, False)
                    ' This branch writes its results to 거래처전금액, 거래처코드80 and 수주금액_Pos, not to the
                    ' columns used by the first branch.
                    .Cells(RowCnt, ColInfo.pos("거래처전금액", True, True)).Text = util.TRA(수주단가_Pos, config.xxPICPR, "", -1, -1)
                    .Cells(RowCnt, ColInfo.pos("거래처코드80", True, True)).Text = util.TRA(수주금액_Pos, config.xxPICGUM, "", -1, -1)
                    .Cells(RowCnt, ColInfo.pos("수주금액_Pos", True, True)).Text = util.TRA(부가세_Pos, config.xxPICGUM, "", -1, -1)
                End If
                ' Rows with a non-empty 승인번호 are shown in red and all other rows in black.
                If .Cells(RowCnt, ColInfo.pos("승인번호", True, True)).Text = "" Then
                    .Rows(RowCnt).ForeColor = Color.Black

                Else : .Rows(RowCnt).ForeColor = Color.Red

                End If
                ' After the first row, the blank-row cut-off check applies to every later row.
                OkSts = False

            Next

        End With

        ' The connection is closed before the two follow-up routines, which are called directly
        ' with a new Object and EventArgs instead of through their events.
        con.Close()


        Call ErpClaim월계전표발생(New Object, New EventArgs)

        Call Module_DateSet자료일자(New Object, New EventArgs)

        ' 단계1여부 is set only after the whole pass finishes; the early exit when no orders are found
        ' leaves it unchanged.
        단계1여부 = True
        Finally
            con.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Sub

End Class
