Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports FarPoint.Excel



Partial Public Class XVAT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only from the external e-invoice tab. It lets the user pick one spreadsheet and reads
    ''' every item line into selectedDT, keyed by invoice serial. It then walks sheet 0 again from
    ''' row 6 and inserts one 계_매출 row for each serial not already stored. Each row carries up to
    ''' three item slots plus totals for any further lines. The two passes share selectedDT, the
    ''' four layout forms, selectedSTYP and blSTYP2, so the second pass depends on everything the
    ''' first pass set.
    ''' </summary>
    Private Sub ctm홈텍스저장된엑셀을불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm홈텍스저장된엑셀을불러오기.Click
        ' INT0 counts insert attempts and INT1 counts serials skipped because they were already in
        ' 계_매출; both feed the closing message. INT0 is raised before the INSERT runs, so a row
        ' whose insert throws is still counted.
        Dim INT0, INT1 As Integer
        ' blEND stays False until the first data row of the two-sheet listing is found; after
        ' that, the first row that fails the same test ends the scan.
        Dim blEND As Boolean
        'rough fix 2010 2 23
        '엑셀 2007 포맷만 지원한다.
        If rdtab외부전자계산서.Checked = False Then
            ' Any other tab stops here, before a file dialog is shown or a form is created.
            MsgBox("매입매출관리-종합에서 지원됩니다.", MsgBoxStyle.Information, "KEY_REASON")
            Exit Sub
        End If

        ' strF행수 holds the header text in row 4, column 0 of sheet 0. Its first two characters
        ' (strF열길이) decide the form type: "09" gives selectedSTYP 2, "10" gives 1, and anything
        ' else rejects the file.
        Dim strFILE, strGrid, strSHEET, strF행수, strF열길이 As String
        Dim str승인번호, strGrid1, strGrid2, strGrid3, str승인년월일 As String
        Dim selectedDT As DataTable
        Dim selectedSTYP As Integer
        ' blSTYP2 first records whether the workbook has two sheets. The header test later
        ' overwrites it to pick the 계산서 or 세금계산서 column layout.
        Dim blSTYP2 As Boolean
        Dim selected_행 As DataRow

        Dim OD1 As New OpenFileDialog
        ' The dialog starts in the folder held by XDIR, and only a single file can be chosen.
        OD1.InitialDirectory = XDIR
        OD1.Filter = "XLS PATES (*.xls)|*.xls;*.xlsx"
        OD1.Multiselect = False
        If OD1.ShowDialog = DialogResult.OK Then
            strFILE = OD1.FileName
            Me.Cursor = Cursors.WaitCursor
            Try

            ' Four layout forms, one per combination of purchase/sale and 세금계산서/계산서. Their field
            ' tables are what pos searches by name to find a column index for Cells, so every
            ' later read from sheet 0 depends on the layout chosen.
            Dim fp_매입세금계산서 As New frmPRINT
            Dim fp_매입계산서 As New frmPRINT
            Dim fp_매출세금계산서 As New frmPRINT
            Dim fp_매출계산서 As New frmPRINT

            ' Each layout form is registered in al독립폼 paired with an empty string before it is
            ' configured.
            al독립폼.Add(New Object() {fp_매입세금계산서, ""})
            al독립폼.Add(New Object() {fp_매입계산서, ""})
            al독립폼.Add(New Object() {fp_매출세금계산서, ""})
            al독립폼.Add(New Object() {fp_매출계산서, ""})

            '홈텍스 엑셀 포맷 
            '시작행은 1부터 시작  '홈텍스엑셀하고 다르다 2010 3 23
            '이경우  Openexcel에서는 0부터 시작 한다.
            fp_매입세금계산서.spFIELD = New String(32, 2) {
                {"1.구분자", "", ""},
                {"2.데이터구분", "", ""},
                {"3.사업자번호", "", ""},
                {"4.종사업장번호", "", ""},
                {"5.세관신고번호", "", ""},
                {"일련번호", "", ""},
                {"6.작성일자", "", ""},
                {"7.공급받는자사업자등록번호", "", ""},
                {"8.공급받는자종사업장번호", "", ""},
                {"9.공급받는자법인명", "", ""},
                {"10.공급받는자대표자성명", "", ""},
                {"11.공급가액", "", ""},
                {"12.세액", "", ""},
                {"13.합계금액", "", ""},
                {"14.비고", "", ""},
                {"15.권(현금)", "", ""},
                {"16.호(현금)", "", ""},
                {"17.현금", "", ""},
                {"18.수표", "", ""},
                {"19.어음", "", ""},
                {"20.외상미수금", "", ""},
                {"21.일자", "", ""},
                {"22.품목", "", ""},
                {"23.규격", "", ""},
                {"24.수량", "", ""},
                {"25.단가", "", ""},
                {"26.공급가액", "", ""},
                {"27.세액", "", ""},
                {"28.비고", "", ""},
                {"29.공통구분코드", "", ""},
                {"30.매입자발행세금계산서식별코드", "", ""},
                {"31.예비항목", "", ""},
                {"승인번호", "", ""}}

            ' The 계산서 layout has 31 entries, against 33 for 세금계산서. It adds an unnumbered 작성일자
            ' after 6.발행일자 and drops the 합계금액 and the 권/호 cash fields, so every later column
            ' shifts. That is why one field name can give a different index in each layout.
            fp_매입계산서.spFIELD = New String(30, 2) {
                {"1.구분자", "", ""},
                {"2.데이터구분", "", ""},
                {"3.사업자번호", "", ""},
                {"4.종사업장번호", "", ""},
                {"5.세관신고번호", "", ""},
                {"일련번호", "", ""},
                {"6.발행일자", "", ""},
                {"작성일자", "", ""},
                {"7.공급받는자사업자등록번호", "", ""},
                {"8.공급받는자종사업장번호", "", ""},
                {"9.공급받는자법인명", "", ""},
                {"10.공급받는자대표자성명", "", ""},
                {"11.공급가액", "", ""},
                {"12.세액", "", ""},
                {"13.비고", "", ""},
                {"현금", "", ""},
                {"수표", "", ""},
                {"어음", "", ""},
                {"외상미수금", "", ""},
                {"14.일자", "", ""},
                {"15.품목", "", ""},
                {"16.규격", "", ""},
                {"17.수량", "", ""},
                {"18.단가", "", ""},
                {"19.공급가액", "", ""},
                {"20.세액", "", ""},
                {"21.비고", "", ""},
                {"22.공통구분코드", "", ""},
                {"23.매입자발행세금계산서식별코드", "", ""},
                {"24.예비항목", "", ""},
                {"승인번호", "", ""}}

            ' The sales 세금계산서 layout repeats the purchase one entry for entry, so both resolve the
            ' same names to the same columns.
            fp_매출세금계산서.spFIELD = New String(32, 2) {
                {"1.구분자", "", ""},
                {"2.데이터구분", "", ""},
                {"3.사업자번호", "", ""},
                {"4.종사업장번호", "", ""},
                {"5.세관신고번호", "", ""},
                {"일련번호", "", ""},
                {"6.작성일자", "", ""},
                {"7.공급받는자사업자등록번호", "", ""},
                {"8.공급받는자종사업장번호", "", ""},
                {"9.공급받는자법인명", "", ""},
                {"10.공급받는자대표자성명", "", ""},
                {"11.공급가액", "", ""},
                {"12.세액", "", ""},
                {"13.합계금액", "", ""},
                {"14.비고", "", ""},
                {"15.권(현금)", "", ""},
                {"16.호(현금)", "", ""},
                {"17.현금", "", ""},
                {"18.수표", "", ""},
                {"19.어음", "", ""},
                {"20.외상미수금", "", ""},
                {"21.일자", "", ""},
                {"22.품목", "", ""},
                {"23.규격", "", ""},
                {"24.수량", "", ""},
                {"25.단가", "", ""},
                {"26.공급가액", "", ""},
                {"27.세액", "", ""},
                {"28.비고", "", ""},
                {"29.공통구분코드", "", ""},
                {"30.매입자발행세금계산서식별코드", "", ""},
                {"31.예비항목", "", ""},
                {"승인번호", "", ""}}

            ' The sales 계산서 layout likewise matches the purchase 계산서 layout, 31 entries with the
            ' same order.
            fp_매출계산서.spFIELD = New String(30, 2) {
                {"1.구분자", "", ""},
                {"2.데이터구분", "", ""},
                {"3.사업자번호", "", ""},
                {"4.종사업장번호", "", ""},
                {"5.세관신고번호", "", ""},
                {"일련번호", "", ""},
                {"6.발행일자", "", ""},
                {"작성일자", "", ""},
                {"7.공급받는자사업자등록번호", "", ""},
                {"8.공급받는자종사업장번호", "", ""},
                {"9.공급받는자법인명", "", ""},
                {"10.공급받는자대표자성명", "", ""},
                {"11.공급가액", "", ""},
                {"12.세액", "", ""},
                {"13.비고", "", ""},
                {"현금", "", ""},
                {"수표", "", ""},
                {"어음", "", ""},
                {"외상미수금", "", ""},
                {"14.일자", "", ""},
                {"15.품목", "", ""},
                {"16.규격", "", ""},
                {"17.수량", "", ""},
                {"18.단가", "", ""},
                {"19.공급가액", "", ""},
                {"20.세액", "", ""},
                {"21.비고", "", ""},
                {"22.공통구분코드", "", ""},
                {"23.매입자발행세금계산서식별코드", "", ""},
                {"24.예비항목", "", ""},
                {"승인번호", "", ""}}

            ' Each form gets both spFIELD and spEXTEND assigned before fp정의 is called on it. The
            ' 세금계산서 layouts take an empty two-dimensional extension table, while the 계산서 layouts
            ' take a single "시작행." entry.
            fp_매입세금계산서.spEXTEND = New String(-1, -1) {}
            fp_매입세금계산서.fp정의(False, True)

            fp_매입계산서.spEXTEND = {{"시작행.", ""}}
            fp_매입계산서.fp정의(False, True)

            fp_매출세금계산서.spEXTEND = New String(-1, -1) {}
            fp_매출세금계산서.fp정의(False, True)

            fp_매출계산서.spEXTEND = {{"시작행.", ""}}
            fp_매출계산서.fp정의(False, True)


            '홈텍스 상 직접 엑셀 다운로드되는 파일과 직접 파일에 저장되는 파일 틀림 2010 03 24
            'OpenExcel로 불러올때는 1부터 시작하면 된다.
            If fp_매입세금계산서.fp.IsExcelFile(strFILE) = False Then
                ' The format check runs before OpenExcel, so a file that is not a workbook never
                ' reaches the loading code.
                MsgBox("지원되는 엑셀포맷이 아닙니다...", MsgBoxStyle.Critical, "KEY_REASON")
                Exit Sub
            End If
            Try
                ' Rows are cleared first, then the workbook is loaded data-only in OOXML mode into
                ' the purchase 세금계산서 form. That form's sheets are the source for both passes,
                ' whatever type the file turns out to be.
                fp_매입세금계산서.fp.Sheets(0).RowCount = 0
                fp_매입세금계산서.fp.OpenExcel(strFILE, ExcelOpenFlags.UseOOXMLFormat + ExcelOpenFlags.DataOnly)

                ' A two-sheet workbook is read from its second sheet by fixed column numbers. A
                ' one-sheet workbook is read from sheet 0 by layout names. Any other sheet count
                ' is rejected.
                If fp_매입세금계산서.fp.Sheets.Count = 2 Then
                    blSTYP2 = True
                ElseIf fp_매입세금계산서.fp.Sheets.Count = 1 Then
                    blSTYP2 = False
                Else
                    MsgBox("두장의 엑셀 시트로 구성된 자료가 아닙니다.", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ' Any load failure shows the exception text and leaves without touching the
                ' database.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' selectedSTYP starts at 1 so the two-sheet branch, which never sets it, has a value.
            ' The header check after grouping sets it again for both branches.
            selectedSTYP = 1
            ' One row per item line. "계산서" is the invoice serial that the insert pass filters on.
            ' The amount columns are Double so the slot parameters can take them directly.
            selectedDT = New DataTable
            selectedDT.Columns.Add(New DataColumn("계산서", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("사업자", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("사업장", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("승인년월일", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("공급자", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("대표자", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("공급가액", Type.GetType("System.Double")))
            selectedDT.Columns.Add(New DataColumn("세액", Type.GetType("System.Double")))
            selectedDT.Columns.Add(New DataColumn("합계", Type.GetType("System.Double")))
            selectedDT.Columns.Add(New DataColumn("면세", Type.GetType("System.Double")))
            selectedDT.Columns.Add(New DataColumn("세금계산서발행", Type.GetType("System.String")))
            selectedDT.Columns.Add(New DataColumn("승인번호", Type.GetType("System.String")))

            If blSTYP2 Then
                '계산서
                For intROW As Integer = 0 To fp_매입세금계산서.fp.Sheets(1).RowCount - 1
                    With fp_매입세금계산서.fp.Sheets(1)
                        ' Column 0 of the second sheet is the serial, used as the grouping key for
                        ' each line.
                        strGrid = STRT(.Cells(intROW, 0).Text.Trim, vbStCRLF, "")

                        ' Leading rows whose first four characters give zero from drVAL, such as
                        ' headings, are passed over. Once a data row has been read, the first such
                        ' row ends the loop, so a blank row after the data stops the scan.
                        If blEND AndAlso drVAL(drLEFT(strGrid, 4), True) = 0 Then Exit For
                        If drVAL(drLEFT(strGrid, 4), True) <> 0 Then
                            blEND = True
                            selected_행 = selectedDT.NewRow
                            selected_행("계산서") = strGrid
                            strSHEET = .Cells(intROW, 1).Text


                            ' A business-number cell longer than three characters is stored as 1.
                            ' A short one is stored as its numeric value, so "2" gives 2 and
                            ' "1234567890" gives 1.
                            If strSHEET.Trim.Length > 3 Then
                                selected_행("사업자") = 1
                            Else
                                selected_행("사업자") = drVAL(strSHEET, True)
                            End If


                            selected_행("사업장") = .Cells(intROW, 2).Text.Trim
                            selected_행("승인년월일") = .Cells(intROW, 3).Text.Trim
                            '그리드 오른쪽에서 0 없이 합쳐진 사업자번호는 거래처 찾을때 오류가 생긴다.
                            selected_행("공급자") = .Cells(intROW, 4).Text.Trim
                            ' Columns 5 to 11 are read by fixed position in this branch. Amounts
                            ' pass through drVAL, and text fields are trimmed.
                            selected_행("대표자") = .Cells(intROW, 5).Text.Trim
                            selected_행("승인번호") = .Cells(intROW, 6).Text.Trim
                            selected_행("공급가액") = drVAL(.Cells(intROW, 7).Text, True)
                            selected_행("세액") = drVAL(.Cells(intROW, 8).Text, True)
                            selected_행("합계") = drVAL(.Cells(intROW, 9).Text, True)
                            selected_행("면세") = drVAL(.Cells(intROW, 10).Text, True)
                            selected_행("세금계산서발행") = .Cells(intROW, 11).Text.Trim
                            selectedDT.Rows.Add(selected_행)
                        End If

                    End With

                Next intROW
            Else
                '세금계산서
                With fp_매입세금계산서.fp.Sheets(0)
                    ' The type check here runs before any line is read, so a wrong form is refused
                    ' before selectedDT is filled.
                    strF행수 = .Cells(4, 0).Text
                    strF열길이 = drLEFT(strF행수, 2)
                    If strF열길이 <> "09" And strF열길이 <> "10" Then
                        SIGN("시트행수가 틀립니다" & NN _
                             & "폼버전을 확인해 주십시오!!", 2, "자료입수", True, False, True)
                        Return
                    ElseIf strF열길이 = "09" Then
                        selectedSTYP = 2
                    Else
                        selectedSTYP = 1
                    End If
                    ' WORK must equal the type found in the file. For example, a "09" header while
                    ' WORK is 1 shows the mismatch message and returns.
                    If WORK <> selectedSTYP Then
                        SIGN(StrIF(selectedSTYP = 1, "세금계산서(홈텍스)", "계산서(홈텍스)") & "" & vbCrLf _
                             & "프로그램 설정과 자료가 틀립니다., ", 2, "자료입수", True, False, True)
                        Return
                    End If

                    ' A header containing 합계금액 marks the 세금계산서 layout (blSTYP2 False). A header
                    ' without it selects the 계산서 layout (blSTYP2 True).
                    If drAT("합계금액", strF행수, False) > 0 Then
                        '홈텍스 엑셀다운로드 파일은 사업자번호란 1칸 (1)뒤에 (1)
                        blSTYP2 = False
                    Else
                        blSTYP2 = True
                    End If

                    ' Data rows begin at row 6. The loop stops at the first row whose 일련번호 cell is
                    ' empty, using the column index from the purchase 계산서 layout for every file
                    ' type.
                    For intROW As Integer = 6 To .RowCount - 1
                        strGrid = STRT(.Cells(intROW, fp_매입계산서.pos("일련번호", True)).Text.Trim, vbStCRLF, "").Trim
                        If strGrid.Length = 0 Then
                            Exit For
                        End If

                        selected_행 = selectedDT.NewRow
                        selected_행("계산서") = strGrid
                        ' The one-sheet form has no separate business-number column here, so 사업자
                        ' is fixed at 1.
                        selected_행("사업자") = 1
                        selected_행("사업장") = .Cells(intROW, fp_매입계산서.pos("공급받는자종사업장번호", True)).Text.Trim
                        selected_행("승인년월일") = .Cells(intROW, fp_매입계산서.pos("작성일자", True)).Text.Trim

                        selected_행("공급자") = .Cells(intROW, fp_매입계산서.pos("공급받는자법인명", True)).Text.Trim

                        '2010 3 25
                        If selectedSTYP = 1 Then
                            If blSTYP2 Then
                                selected_행("대표자") = .Cells(intROW, fp_매입계산서.pos("공급받는자대표자성명", True)).Text.Trim
                                selected_행("승인번호") = .Cells(intROW, fp_매입계산서.pos("승인번호", True)).Text.Trim
                                selected_행("공급가액") = drVAL(.Cells(intROW, fp_매입계산서.pos("공급가액", True)).Text, True)
                                selected_행("세액") = drVAL(.Cells(intROW, fp_매입계산서.pos("세액", True)).Text, True)
                                selected_행("합계") = drVAL(.Cells(intROW, fp_매입계산서.pos("비고", True)).Text, True)
                                selected_행("면세") = 0
                                selected_행("세금계산서발행") = .Cells(intROW, fp_매입계산서.pos("세금계산서발행유무", True)).Text.Trim

                            Else
                                selected_행("대표자") = .Cells(intROW, fp_매입세금계산서.pos("공급받는자대표자성명", True)).Text.Trim
                                selected_행("승인번호") = .Cells(intROW, fp_매입세금계산서.pos("승인번호", True)).Text.Trim
                                selected_행("공급가액") = drVAL(.Cells(intROW, fp_매입세금계산서.pos("공급가액", True)).Text, True)
                                selected_행("세액") = drVAL(.Cells(intROW, fp_매입세금계산서.pos("세액", True)).Text, True)
                                selected_행("합계") = drVAL(.Cells(intROW, fp_매입세금계산서.pos("비고", True)).Text, True)
                                selected_행("면세") = drVAL(.Cells(intROW, fp_매입세금계산서.pos("세금계산유무", True)).Text, True)
                                selected_행("세금계산서발행") = .Cells(intROW, fp_매입세금계산서.pos("세금계산서발행유무", True)).Text.Trim
                            End If
                        Else
                            If blSTYP2 Then
                                selected_행("대표자") = .Cells(intROW, fp_매출계산서.pos("공급받는자대표자성명", True)).Text.Trim
                                selected_행("승인번호") = .Cells(intROW, fp_매출계산서.pos("승인번호", True)).Text.Trim
                                selected_행("공급가액") = drVAL(.Cells(intROW, fp_매출계산서.pos("공급가액", True)).Text, True)
                                selected_행("세액") = drVAL(.Cells(intROW, fp_매출계산서.pos("세액", True)).Text, True)
                                selected_행("합계") = drVAL(.Cells(intROW, fp_매출계산서.pos("비고", True)).Text, True)
                                selected_행("면세") = 0
                                selected_행("세금계산서발행") = .Cells(intROW, fp_매출계산서.pos("세금계산서발행유무", True)).Text.Trim
                            Else
                                selected_행("대표자") = .Cells(intROW, fp_매출세금계산서.pos("공급받는자대표자성명", True)).Text.Trim
                                selected_행("승인번호") = .Cells(intROW, fp_매출세금계산서.pos("승인번호", True)).Text.Trim
                                selected_행("공급가액") = drVAL(.Cells(intROW, fp_매출세금계산서.pos("공급가액", True)).Text, True)
                                selected_행("세액") = drVAL(.Cells(intROW, fp_매출세금계산서.pos("세액", True)).Text, True)
                                selected_행("합계") = drVAL(.Cells(intROW, fp_매출세금계산서.pos("비고", True)).Text, True)
                                selected_행("면세") = drVAL(.Cells(intROW, fp_매출세금계산서.pos("세금계산유무", True)).Text, True)
                                selected_행("세금계산서발행") = .Cells(intROW, fp_매출세금계산서.pos("세금계산서발행유무", True)).Text.Trim

                            End If


                        End If

                        ' Every non-empty row is added even when its serial repeats; repeats
                        ' become the extra item lines of one invoice in the insert pass.
                        selectedDT.Rows.Add(selected_행)
                    Next intROW
                End With
            End If
            ' The sort is set once. The insert pass changes only RowFilter, so each invoice's
            ' lines come back through this same sorted view.
            selectedDT.DefaultView.Sort = "계산서 ASC"
            Dim strF5 As String
            Dim strF5Left As String
            With fp_매입세금계산서.fp.Sheets(0)
                ' The header is read again here for both branches. In the two-sheet case this is
                ' the first type check, and blSTYP2 is overwritten from the header text, so from
                ' here on it means layout, not sheet count.
                strF5 = .Cells(4, 0).Text
                strF5Left = drLEFT(strF5, 2)
                If strF5Left <> "09" And strF5Left <> "10" Then
                    SIGN("선택하신 자료가 일반엑셀입니다..." & vbCrLf _
                         & "프로그램과 맞는 엑셀을 선택해 주십시오!!", 2, "자료입수", True, False, True)
                    Return
                ElseIf strF5Left = "09" Then
                    selectedSTYP = 2
                Else
                    selectedSTYP = 1
                End If
                ' For example, a header text that contains 합계금액 gives blSTYP2 False, and prow1
                ' then becomes a 세금계산서 layout.
                If drAT("합계금액", strF5, False) > 0 Then
                    '2010 3 24 사업자번호 (1)
                    blSTYP2 = False
                Else
                    blSTYP2 = True
                End If

                ' The same WORK check is repeated because the two-sheet branch skipped it.
                If WORK <> selectedSTYP Then
                    SIGN(StrIF(selectedSTYP = 1, "세금계산서(홈텍스)", "계산서(홈텍스)") & "" & vbCrLf _
                         & "프로그램 설정과 자료가 틀립니다.", 2, "자료입수", True, False, True)
                    Return
                End If
                .Columns(0, f.pos("사업자_종사업자", True, True)).CellType = TxtCell

                ' One connection serves both the duplicate check (CMD3) and the insert (CMD2) and
                ' is closed after the row loop.
                Dim CN1 As New OleDb.OleDbConnection(ConnStr)
                Dim CMD2 As OleDb.OleDbCommand
                CN1.Open()
                Try
                CMD2 = CN1.CreateCommand

                ' OleDb binds positional ? placeholders in the order parameters were added. The
                ' names are only lookup keys, so this Add order must follow the column order of
                ' 계_매출, since the INSERT names no columns.
                CMD2.Parameters.Add(":계산서코드", OleDb.OleDbType.VarChar, 10)
                CMD2.Parameters.Add(":신고구분", OleDb.OleDbType.Integer)
                CMD2.Parameters.Add(":수수료율", OleDb.OleDbType.Decimal)
                CMD2.Parameters.Add(":계산서수수료", OleDb.OleDbType.Decimal)
                CMD2.Parameters.Add(":구분코드", OleDb.OleDbType.Integer)
                CMD2.Parameters.Add(":주석", OleDb.OleDbType.VarChar, 30)
                CMD2.Parameters.Add(":승인번호", OleDb.OleDbType.VarChar, 20)
                CMD2.Parameters.Add(":보고준용자", OleDb.OleDbType.VarChar, 40)
                CMD2.Parameters.Add(":나머지주석", OleDb.OleDbType.VarChar, 80)
                CMD2.Parameters.Add(":수량", OleDb.OleDbType.Integer)
                CMD2.Parameters.Add(":전자계산서메모", OleDb.OleDbType.VarChar, 255)
                CMD2.Parameters.Add(":DARA_MEMO", OleDb.OleDbType.VarChar, 255)
                CMD2.Parameters.Add(":전자신고주번", OleDb.OleDbType.VarChar, 10)
                CMD2.Parameters.Add(":처리상태", OleDb.OleDbType.VarChar, 255)
                CMD2.Parameters.Add(":예비", OleDb.OleDbType.VarChar, 255)
                CMD2.Parameters.Add(":SEND_MEMO", OleDb.OleDbType.VarChar, 255)

                ' Eight parameters for each of four item slots, plus the 16 above, make 48 values.
                ' The INSERT below uses one ? and 47 more, and the two counts must match. The
                ' direct lookups such as ":품목1" further down rely on PSTR(1) producing that
                ' suffix.
                For INT As Integer = 1 To 4
                    CMD2.Parameters.Add(":품목" & PSTR(INT), OleDb.OleDbType.VarChar, 10)
                    CMD2.Parameters.Add(":품목명" & PSTR(INT), OleDb.OleDbType.VarChar, 50)
                    CMD2.Parameters.Add(":품목규격" & PSTR(INT), OleDb.OleDbType.VarChar, 30)
                    CMD2.Parameters.Add(":단가" & PSTR(INT), OleDb.OleDbType.Decimal)
                    CMD2.Parameters.Add(":세액품목" & PSTR(INT), OleDb.OleDbType.Decimal)
                    CMD2.Parameters.Add(":계품목가액" & PSTR(INT), OleDb.OleDbType.Decimal)
                    CMD2.Parameters.Add(":계품목세액" & PSTR(INT), OleDb.OleDbType.Decimal)
                    CMD2.Parameters.Add(":품목비고" & PSTR(INT), OleDb.OleDbType.VarChar, 50)
                Next
                ' prow1 always ends up as one of the four layouts, chosen by selectedSTYP and
                ' blSTYP2. Every column read in the insert pass goes through its pos.
                Dim prow1 As frmPRINT = New frmPRINT
                If selectedSTYP = 1 Then
                    If blSTYP2 Then
                        prow1 = fp_매입계산서
                    Else
                        prow1 = fp_매입세금계산서
                    End If
                Else
                    If blSTYP2 Then
                        prow1 = fp_매출계산서
                    Else
                        prow1 = fp_매출세금계산서
                    End If
                End If

                Dim CMD3 As OleDb.OleDbCommand

                CMD3 = CN1.CreateCommand
                Dim strOld전자계산서메모 As String

                ' The insert pass walks the same sheet-0 rows from 6 again. Each row is one
                ' invoice, and the pass stops at the first row whose serial cell is empty.
                For intROW As Integer = 6 To .RowCount - 1
                    strGrid = STRT(.Cells(intROW, prow1.pos("일련번호", True)).Text.Trim, vbStCRLF, "").Trim
                    If strGrid.Length = 0 Then Exit For
                    ' An invoice counts as already recorded when a 계_매출 row has this serial in
                    ' 전자계산서메모. Parameters are cleared each time because AddWithValue appends a new
                    ' one.
                    CMD3.CommandText = "SELECT COUNT(*) FROM 계_매출 WHERE 전자계산서메모=?"
                    CMD3.Parameters.Clear()
                    CMD3.Parameters.AddWithValue("?", strGrid)
                    If CMD3.ExecuteScalar > 0 Then
                        INT1 += 1
                    Else
                        ' The untrimmed cell text is kept for 계산서코드. The duplicate check above
                        ' used the trimmed serial.
                        strOld전자계산서메모 = .Cells(intROW, prow1.pos("일련번호", True)).Text
                        CMD2.Parameters(":계산서코드").Value = STRT(strOld전자계산서메모, vbStCRLF, "")
                        CMD2.Parameters(":신고구분").Value = selectedSTYP
                        ' These two amounts are first values only. The 세목/주석 test and the
                        ' four-or-more-lines block below can replace both.
                        CMD2.Parameters(":수수료율").Value = drVAL(.Cells(intROW, prow1.pos("수량", True)).Text, True)
                        If Not blSTYP2 Then
                            CMD2.Parameters(":계산서수수료").Value = drVAL(.Cells(intROW, prow1.pos("단가", True)).Text, True)
                        Else
                            CMD2.Parameters(":계산서수수료").Value = 0
                        End If
                        Dim str구분코드 As String
                        ' 구분코드 maps "일반" to 0 and "위수탁" to 1. Any other text, including an empty
                        ' cell, gives 2.
                        str구분코드 = .Cells(intROW, prow1.pos("세액품목1", True)).Text
                        If str구분코드 = "일반" Then
                            CMD2.Parameters(":구분코드").Value = 0
                        ElseIf str구분코드 = "위수탁" Then
                            CMD2.Parameters(":구분코드").Value = 1
                        Else
                            CMD2.Parameters(":구분코드").Value = 2
                        End If
                        ' Type 1 fills 주석 and 보고준용자 from different columns than type 2. The rest
                        ' of the row is filled the same way for both.
                        If selectedSTYP = 1 Then
                            CMD2.Parameters(":주석").Value = .Cells(intROW, prow1.pos("주석", True)).Text
                            str승인번호 = .Cells(intROW, prow1.pos("승인번호", True)).Text
                            If str승인번호.Trim.Length = 12 Then
                                CMD2.Parameters(":승인번호").Value = str승인번호
                            Else
                                CMD2.Parameters(":승인번호").Value = str승인번호
                            End If
                            CMD2.Parameters(":보고준용자").Value = .Cells(intROW, prow1.pos("품목명1", True)).Text
                            CMD2.Parameters(":나머지주석").Value = .Cells(intROW, prow1.pos("품목규격1", True)).Text
                        Else
                            CMD2.Parameters(":주석").Value = .Cells(intROW, prow1.pos("단가", True)).Text
                            str승인번호 = .Cells(intROW, prow1.pos("승인번호", True)).Text
                            If str승인번호.Trim.Length = 12 Then
                                CMD2.Parameters(":승인번호").Value = str승인번호
                            Else
                                CMD2.Parameters(":승인번호").Value = str승인번호
                            End If
                            CMD2.Parameters(":보고준용자").Value = .Cells(intROW, prow1.pos("단가", True)).Text
                            CMD2.Parameters(":나머지주석").Value = .Cells(intROW, prow1.pos("품목규격1", True)).Text

                        End If
                        '비고
                        strGrid1 = .Cells(intROW, prow1.pos("비고", True)).Text
                        ' The 비고 and 세목 texts are joined before matching. For example "6" and "3"
                        ' give "63", so 수량 is 2; "66" or "67" give 4; every other pair, including
                        ' empty cells, gives 1.
                        strGrid2 = .Cells(intROW, prow1.pos("세목", True)).Text
                        strGrid3 = strGrid1 & strGrid2
                        If strGrid3 = "43" Then
                            CMD2.Parameters(":수량").Value = 1
                        ElseIf strGrid3 = "63" Then
                            CMD2.Parameters(":수량").Value = 2
                        ElseIf strGrid3 = "66" Or strGrid3 = "67" Then '부동산의 경우 67
                            CMD2.Parameters(":수량").Value = 4
                        Else
                            CMD2.Parameters(":수량").Value = 1
                        End If
                        ' This stored value is what the COUNT query compares with on a later
                        ' import, so it decides whether an invoice is skipped.
                        CMD2.Parameters(":전자계산서메모").Value = strGrid
                        '20141028
                        CMD2.Parameters(":DARA_MEMO").Value = STRT(VatUtil.sv공급자대체("사업자번호", "", "", False, 0), vbStCRLF, "")

                        CMD2.Parameters(":전자신고주번").Value = PB235
                        CMD2.Parameters(":처리상태").Value = STRT(.Cells(intROW, prow1.pos("비고", True)).Text, vbStCRLF, "")
                        ' 예비 is built as business number and workplace number joined by a dash
                        ' when both cells are filled. For example "1234567890" and "0001" give
                        ' "1234567890-0001". Otherwise the business number alone is stored.
                        If .Cells(intROW, prow1.pos("사업자번호", True)).Text.Trim <> "" AndAlso _
                           .Cells(intROW, prow1.pos("사업장번호", True)).Text.Trim <> "" Then
                            CMD2.Parameters(":예비").Value = STRT(.Cells(intROW, prow1.pos("사업자번호", True)).Text, vbStCRLF, "") + "-" + STRT(.Cells(intROW, prow1.pos("사업장번호", True)).Text.Trim, vbStCRLF, "")
                        Else
                            '2010 3 23
                            CMD2.Parameters(":예비").Value = STRT(.Cells(intROW, prow1.pos("사업자번호", True)).Text, vbStCRLF, "")
                        End If
                        ' SEND_MEMO gets the trimmed serial used for the duplicate check and for
                        ' the RowFilter.
                        CMD2.Parameters(":SEND_MEMO").Value = strGrid
                        Dim strTotal As String
                        Dim 공급가액합계, 세액합계, 총공급가액, 총세액 As Decimal
                        Dim int실제행수 As Integer
                        strTotal = ""
                        공급가액합계 = 0
                        세액합계 = 0
                        총공급가액 = 0
                        총세액 = 0
                        ' CMD2 is reused for every invoice, so all four slots are reset. Without
                        ' this, an invoice with fewer lines would insert the previous invoice's
                        ' items.
                        For INT As Integer = 1 To 4
                            CMD2.Parameters(":품목" & PSTR(INT)).Value = ""
                            CMD2.Parameters(":품목명" & PSTR(INT)).Value = ""
                            CMD2.Parameters(":품목규격" & PSTR(INT)).Value = ""
                            CMD2.Parameters(":단가" & PSTR(INT)).Value = 0
                            CMD2.Parameters(":세액품목" & PSTR(INT)).Value = 0
                            CMD2.Parameters(":계품목가액" & PSTR(INT)).Value = 0
                            CMD2.Parameters(":계품목세액" & PSTR(INT)).Value = 0
                            CMD2.Parameters(":품목비고" & PSTR(INT)).Value = ""
                        Next
                        ' The view now holds only this serial's item lines from selectedDT.
                        selectedDT.DefaultView.RowFilter = "계산서= '" & strGrid & "'"
                        int실제행수 = 0
                        For intDT As Integer = 0 To selectedDT.DefaultView.Count - 1
                            int실제행수 += 1
                            If int실제행수 >= 4 Then
                                공급가액합계 += selectedDT.DefaultView(intDT)("공급가액")
                                세액합계 += selectedDT.DefaultView(intDT)("세액")
                                총공급가액 += selectedDT.DefaultView(intDT)("합계")
                                총세액 += selectedDT.DefaultView(intDT)("면세")
                                If int실제행수 = 4 Then strTotal = selectedDT.DefaultView(intDT)("승인년월일")
                            ElseIf int실제행수 <= 3 Then
                                공급가액합계 += selectedDT.DefaultView(intDT)("공급가액")
                                세액합계 += selectedDT.DefaultView(intDT)("세액")
                                str승인년월일 = selectedDT.DefaultView(intDT)("승인년월일")
                                ' The slot date is stored with its dashes removed, while 품목비고
                                ' keeps the date as read.
                                CMD2.Parameters(":품목" & PSTR(int실제행수)).Value = STRT(str승인년월일, "-", "")
                                CMD2.Parameters(":품목명" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("세금계산서발행")
                                CMD2.Parameters(":품목규격" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("승인번호")
                                CMD2.Parameters(":단가" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("합계")
                                CMD2.Parameters(":세액품목" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("면세")
                                CMD2.Parameters(":계품목가액" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("공급가액")
                                CMD2.Parameters(":계품목세액" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("세액")
                                CMD2.Parameters(":품목비고" & PSTR(int실제행수)).Value = selectedDT.DefaultView(intDT)("승인년월일")
                            End If
                        Next

                        ' When 세목 is empty and 주석 reads as zero, the two fee parameters are
                        ' refilled: 계산서수수료 from 수량 and 수수료율 from 단가, replacing the values set
                        ' above.
                        If strGrid2 = "" And drVAL(.Cells(intROW, prow1.pos("주석", True)).Text, True) = 0 Then
                            CMD2.Parameters(":계산서수수료").Value = drVAL(.Cells(intROW, prow1.pos("수량", True)).Text, True)
                            CMD2.Parameters(":수수료율").Value = drVAL(.Cells(intROW, prow1.pos("단가", True)).Text, True)
                        End If
                        ' This block runs only when a fourth line exists and its totals are not
                        ' both zero. Slot 1's date is then replaced by the fourth line's date
                        ' (view index 3).
                        If 총공급가액 <> 0 Or 총세액 <> 0 Then
                            str승인년월일 = selectedDT.DefaultView(3)("승인년월일")
                            CMD2.Parameters(":품목1").Value = STRT(str승인년월일, "-", "")

                            ' With more than four lines, the fourth line's date plus "~" goes into
                            ' 주석, and the extra count is appended to 보고준용자. For example, 6 lines
                            ' add "2건". The totals replace 수수료율 and 구분코드.
                            If int실제행수 > 4 Then
                                CMD2.Parameters(":주석").Value = strTotal & "~"
                                CMD2.Parameters(":보고준용자").Value &= (int실제행수 - 4) & "건"
                                CMD2.Parameters(":수수료율").Value = 총공급가액
                                CMD2.Parameters(":구분코드").Value = 총세액
                            ElseIf int실제행수 = 4 Then
                                ' With exactly four lines, slot 1 is rewritten with the fourth
                                ' line, so the first line's data is no longer stored and slots 2
                                ' and 3 keep lines two and three.
                                CMD2.Parameters(":품목1").Value = STRT(str승인년월일, "-", "")
                                CMD2.Parameters(":품목명1").Value = selectedDT.DefaultView(3)("세금계산서발행")
                                CMD2.Parameters(":품목규격1").Value = selectedDT.DefaultView(3)("승인번호")
                                CMD2.Parameters(":단가1").Value = selectedDT.DefaultView(3)("합계")
                                CMD2.Parameters(":세액품목1").Value = selectedDT.DefaultView(3)("면세")
                                CMD2.Parameters(":계품목가액1").Value = selectedDT.DefaultView(3)("공급가액")
                                CMD2.Parameters(":계품목세액1").Value = selectedDT.DefaultView(3)("세액")
                            End If
                        End If

                        ' Each invoice is inserted on its own. A failure shows the message and the
                        ' loop moves on to the next row, so earlier inserts stay in place.
                        Try
                            INT0 += 1
                            CMD2.CommandText = "INSERT INTO 계_매출 VALUES (?" & REPL(",?", 47) & ")"
                            CMD2.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End If
                Next
                Finally
                ' The connection is closed when the loop ends, normally or by an exception.
                CN1.Close()
                End Try

                ' Reports how many invoices were loaded and how many were skipped as already
                ' recorded.
                MsgBox(INT0 & "건 LOADING완료되었습니다..." & INT1 & "건이 등록되어 있습니다.", _
                       MsgBoxStyle.OkOnly)

                ' F읽기 runs only after the connection is closed and the summary has been shown.
                F읽기("")

            End With
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub

End Class
