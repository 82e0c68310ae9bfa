Imports VelnoLia.util

Partial Public Class k_hap
    Inherits System.Windows.Forms.Form

    Public Sub F전자계산서용인쇄()
        Dim o인쇄 As New k_hap인쇄
        Dim aaa As New frmPREVIEW
        Dim FpDzm As New FarPoint.Win.Spread.CellType.TextCellType
        FpDzm.Multiline = True
        FpDzm.WordWrap = True


        ' This assigns a reference to the form's own spread, so every edit made through sv1 below
        ' changes Fp전자매출갑 itself.
        o인쇄.Fp갑 = Fp전자매출갑

        ' Holds one Object() per 일반 paper invoice, in sheet order. Index 0 is the 증빙 text, 1 is
        ' the registration text, and 2, 3 and 4 are the numeric 총액, 금액 and 부가세 values. Both the
        ' first page and the continuation pages read entries by these positions.
        Dim arr As New System.Collections.ArrayList

        Dim Font갑 As New Font("System", 8, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        Dim Font금액 As New System.Drawing.Font("HY헤드라인M", 10, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))


        Dim 비율 As String

        비율 = "          %"

        Dim tmpstr As String

        Dim I전자매출건수 As Decimal
        Dim I전자매출금액부가세포함 As Decimal
        Dim I전자매출금액 As Decimal
        Dim I전자매출금액세금계산서 As Decimal

        Dim I전자대상건수 As Decimal
        Dim I전자대상금액부가세포함 As Decimal
        Dim I전자대상금액 As Decimal
        Dim I전자대상금액세금계산서 As Decimal

        Dim I일반건수 As Decimal
        Dim I일반금액부가세포함 As Decimal
        Dim I일반금액 As Decimal
        Dim I일반금액세금계산서 As Decimal

        Dim I기타건수 As Decimal
        Dim I기타금액부가세포함 As Decimal
        Dim I기타금액 As Decimal
        Dim I기타금액세금계산서 As Decimal

        Dim i As Integer
        ' Each electronic invoice row is sorted by the single character SUBS takes from its us증빙
        ' text. Rows where that character is "1" go to the 대상 totals and all others go to the 매출
        ' totals, so each row is counted exactly once.
        For i = 0 To o전자.fpS.RowCount - 1
            tmpstr = o전자.fpS.Cells(i, o전자.pos("us증빙", 1)).Text
            If (SUBS(tmpstr, 4, 1) = "1") Then
                I전자대상건수 = I전자대상건수 + 1
                I전자대상금액부가세포함 = I전자대상금액부가세포함 + drVAL(o전자.fpS.Cells(i, o전자.pos("us총액", 1)).Text, True)
                I전자대상금액 = I전자대상금액 + drVAL(o전자.fpS.Cells(i, o전자.pos("us금액", 1)).Text, True)
                I전자대상금액세금계산서 = I전자대상금액세금계산서 + drVAL(o전자.fpS.Cells(i, o전자.pos("us부가세", 1)).Text, True)
            Else
                I전자매출건수 = I전자매출건수 + 1
                I전자매출금액부가세포함 = I전자매출금액부가세포함 + drVAL(o전자.fpS.Cells(i, o전자.pos("us총액", 1)).Text, True)
                I전자매출금액 = I전자매출금액 + drVAL(o전자.fpS.Cells(i, o전자.pos("us금액", 1)).Text, True)
                I전자매출금액세금계산서 = I전자매출금액세금계산서 + drVAL(o전자.fpS.Cells(i, o전자.pos("us부가세", 1)).Text, True)
            End If
        Next i

        ' Paper invoice rows are split by the same test. Only the "1" rows (일반) are also copied
        ' into arr, so arr.Count equals I일반건수, and the detail pages list only those invoices.
        For i = 0 To o.fpS.RowCount - 1
            tmpstr = o.fpS.Cells(i, o.pos("us증빙", 1)).Text
            If (SUBS(tmpstr, 4, 1) = "1") Then
                I일반건수 = I일반건수 + 1
                I일반금액부가세포함 = I일반금액부가세포함 + drVAL(o.fpS.Cells(i, o.pos("us총액", 1)).Text, True)
                I일반금액 = I일반금액 + drVAL(o.fpS.Cells(i, o.pos("us금액", 1)).Text, True)
                I일반금액세금계산서 = I일반금액세금계산서 + drVAL(o.fpS.Cells(i, o.pos("us부가세", 1)).Text, True)
                arr.Add(New Object() {tmpstr, o.fpS.Cells(i, o.pos("isv등록번", 1)).Text, _
                        drVAL(o.fpS.Cells(i, o.pos("us총액", 1)).Text, True), drVAL(o.fpS.Cells(i, o.pos("us금액", 1)).Text, True), _
                        drVAL(o.fpS.Cells(i, o.pos("us부가세", 1)).Text, True)})

            Else
                I기타건수 = I기타건수 + 1
                I기타금액부가세포함 = I기타금액부가세포함 + drVAL(o.fpS.Cells(i, o.pos("us총액", 1)).Text, True)
                I기타금액 = I기타금액 + drVAL(o.fpS.Cells(i, o.pos("us금액", 1)).Text, True)
                I기타금액세금계산서 = I기타금액세금계산서 + drVAL(o.fpS.Cells(i, o.pos("us부가세", 1)).Text, True)

            End If
        Next i


        ' The summary sheet is filled by fixed row and column positions, so the cell addresses
        ' below depend on the layout of the template already loaded in this spread.
        Dim sv1 = o인쇄.Fp갑.Sheets(0)

        With sv1
            .DefaultStyle.Font = New Font("System", 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
            .DefaultStyle.CellType = FpDzm
            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            .DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            With .PrintInfo
                .ShowColumnHeaders = False
                .ShowGrid = False
                .ShowRowHeaders = False
                .Preview = True
                .UseMax = False
                .ShowBorder = False
            End With

            .Cells(1, 1).Text = "부  가  가  치  세  신  고  서["
            .Cells(4, 1).Text = p년기 & "  " & p기간월일
            .Cells(8, 5).Text = VatUtil.sv공급자대체("us상호", "", p사업자번호, False, 0)
            .Cells(8, 12).Text = VatUtil.sv공급자대체("us상호", "", p사업자번호, False, 0)
            .Cells(9, 5).Text = VatUtil.sv공급자대체("us사업장", "", p사업자번호, False, 0)
            .Cells(9, 12).Text = VatUtil.sv공급자대체("us사업장", "", p사업자번호, False, 0)
            .Cells(9, 12).Font = Font갑
            .Cells(10, 5).Text = p기간
            .Cells(10, 12).Text = config.x서버시계.Year & " 년  " & config.x서버시계.Month & " 월  " & config.x서버시계.Day & " 일 "

            .Cells(15, 9).Text = 비율
            .Cells(15, 13).Text = 비율
            .Cells(15, 9).Font = Font갑
            .Cells(15, 13).Font = Font갑
            ' In the tax-exempt case, the stored template labels are rewritten through STRT in
            ' place rather than reset. Running this method twice on the same spread therefore
            ' starts from the text the previous run left.
            If is면세 Then
                .Cells(3, 1).Text = STRT(.Cells(3, 1).Text, "면세포함", "")
                .Cells(12, 1).Text = STRT(.Cells(12, 1).Text, "면세포함", "")

                .Cells(14, 13).Text = "면세포함"
                .Cells(14, 13).Font = Font갑
                .Cells(14, 13).ColumnSpan = 2
                .Cells(14, 13).RowSpan = 2
                .Cells(14, 13).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty))
            End If

            .Cells(28, 9).Text = 비율
            .Cells(28, 13).Text = 비율
            .Cells(28, 9).Font = Font갑
            .Cells(28, 13).Font = Font갑


            .Cells(17, 2).Text = "[전표등의번호(일빈전으로)"
            .Cells(20, 2).Text = "세금계산서 등 수취"

            .Cells(25, 1).Text = "전자신고세액공제신청서"
            .Cells(17, 4).Text = "③신용카드매출전표등발행"
            .Cells(18, 4).Text = "③기타"
            .Cells(20, 4).Text = "④ 과세동사업자"
            .Cells(21, 4).Text = "② 면세사업자"
            .Cells(27, 2).Text = "전자신고세액공제계산서"
            .Cells(34, 13).Text = "전자신고세액공제금"

            ' Row 16 is the grand total of all four groups. Rows 17 to 19 are 대상, 매출 and their
            ' electronic subtotal, and rows 20 to 22 are 일반, 기타 and their paper subtotal. For
            ' example, with 3 대상 and 2 매출 rows, row 19 shows 5, and row 16 adds the paper count to
            ' that 5.
            .Cells(16, 7).Text = I전자매출건수 + I전자대상건수 + I기타건수 + I일반건수
            .Cells(16, 8).Text = I전자매출금액부가세포함 + I전자대상금액부가세포함 + I기타금액부가세포함 + I일반금액부가세포함
            ' Counts and totals including VAT are written as plain Decimals converted to text.
            ' Only the supply amount column (9) and the tax column (13) go through TRA.
            .Cells(16, 9).Text = TRA(I전자매출금액 + I전자대상금액 + I기타금액 + I일반금액, "10", "20", -1, -1)
            .Cells(16, 13).Text = TRA(I전자매출금액세금계산서 + I전자대상금액세금계산서 + I기타금액세금계산서 + I일반금액세금계산서, "10", "20", -1, -1)

            .Cells(17, 7).Text = I전자대상건수
            .Cells(17, 8).Text = I전자대상금액부가세포함
            .Cells(17, 9).Text = TRA(I전자대상금액, "10", "20", -1, -1)
            .Cells(17, 13).Text = TRA(I전자대상금액세금계산서, "10", "20", -1, -1)

            .Cells(18, 7).Text = I전자매출건수
            .Cells(18, 8).Text = I전자매출금액부가세포함
            .Cells(18, 9).Text = TRA(I전자매출금액, "10", "20", -1, -1)
            .Cells(18, 13).Text = TRA(I전자매출금액세금계산서, "10", "20", -1, -1)

            .Cells(19, 7).Text = I전자매출건수 + I전자대상건수
            .Cells(19, 8).Text = I전자매출금액부가세포함 + I전자대상금액부가세포함
            .Cells(19, 9).Text = TRA(I전자매출금액 + I전자대상금액, "10", "20", -1, -1)
            .Cells(19, 13).Text = TRA(I전자매출금액세금계산서 + I전자대상금액세금계산서, "10", "20", -1, -1)

            .Cells(20, 7).Text = I일반건수
            .Cells(20, 8).Text = I일반금액부가세포함
            .Cells(20, 9).Text = TRA(I일반금액, "10", "20", -1, -1)
            .Cells(20, 13).Text = TRA(I일반금액세금계산서, "10", "20", -1, -1)
            .Cells(21, 7).Text = I기타건수
            .Cells(21, 8).Text = I기타금액부가세포함
            .Cells(21, 9).Text = TRA(I기타금액, "10", "20", -1, -1)
            .Cells(21, 13).Text = TRA(I기타금액세금계산서, "10", "20", -1, -1)

            .Cells(22, 7).Text = I기타건수 + I일반건수
            .Cells(22, 8).Text = I기타금액부가세포함 + I일반금액부가세포함
            .Cells(22, 9).Text = TRA(I기타금액 + I일반금액, "10", "20", -1, -1)
            .Cells(22, 13).Text = TRA(I기타금액세금계산서 + I일반금액세금계산서, "10", "20", -1, -1)

            ' The larger amount font covers the whole range from row 16 to row 22, including the
            ' subtotal rows.
            .Cells(16, 9, 22, 9).Font = Font금액
            .Cells(16, 13, 22, 13).Font = Font금액


            .Cells(28, 10).Text = 비율
            .Cells(28, 12).Text = 비율
            .Cells(28, 10).Font = Font갑
            .Cells(28, 12).Font = Font갑
            If is면세 Then
                .Cells(14, 9).Text = STRT(.Cells(14, 9).Text, ",  면세포함", "")
                ' When tax-exempt, the tax column is blanked for the grand total and both
                ' electronic rows, rows 16 to 18, after it was filled above.
                .Cells(16, 13, 18, 13).Text = ""
                .Cells(22, 12).Text = "면세포함"
                .Cells(22, 12).Font = Font갑
                .Cells(22, 12).ColumnSpan = 3
                .Cells(22, 12).RowSpan = 2
                .Cells(22, 12).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty))
                ' Every label cell in row 22, columns 1 to 11, is passed through SUBS starting at
                ' position 2, so each tax-exempt run shortens the text already in those cells.
                For i = 1 To 11
                    .Cells(22, i).Text = SUBS(.Cells(22, i).Text, 2, 10000000)
                Next i
            End If

            ' The 수수료 work mode only rewrites label text. None of the totals computed above change
            ' with WORK.
            If WORK = "수수료" Then
                .Cells(1, 1).Text = STRT(.Cells(1, 1).Text, "▷수수료", "")
                .Cells(3, 1).Text = STRT(.Cells(3, 1).Text, "(소득세분)", "")
                .Cells(12, 1).Text = STRT(.Cells(12, 1).Text, "법인세용", "")

                .Cells(14, 7).Text = STRT(.Cells(14, 7).Text, " (해당금액)", "")
                .Cells(23, 2).Text = "[지불금액합산(수수료지급)"
                .Cells(25, 1).Text = STRT(.Cells(25, 1).Text, "(수수료지급입니다)", "")
                .Cells(36, 1).Text = STRT(.Cells(36, 1).Text, "(수수료지급입니다)", "")
            End If

        End With

        ' The continuation spread is emptied first, so after this point its only sheets are the
        ' clones added below. With five or fewer paper invoices it stays with no sheets, and the
        ' page loop further down does nothing.
        o인쇄.Fp을 = Fp매출을
        o인쇄.Fp을.Sheets.Clear()


        ' These shared config values are set before the sheets are built. TotalPage stays 1 unless
        ' continuation pages are added below.
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1


        ' The first five arr entries go on summary rows 29 to 33. When arr has fewer entries, the
        ' loop stops at the first missing index, so rows past the last invoice keep their template
        ' content.
        For i = 0 To 4
            If i > arr.Count - 1 Then Exit For
            Dim sv갑용지1 = o인쇄.Fp갑.Sheets(0)
            Dim j As Integer
            If WORK = "수수료" Then
                j = 29 + i
            Else
                j = 29 + i
            End If
            sv갑용지1.Cells(j, 3).Text = arr(i)(0)
            sv갑용지1.Cells(j, 6).Text = arr(i)(1)
            sv갑용지1.Cells(j, 8).Text = arr(i)(2)
            ' Supply amount and tax pass through TRA with the same arguments as the totals. The
            ' VAT-inclusive total in column 8 is written unformatted.
            sv갑용지1.Cells(j, 10).Text = TRA(arr(i)(3), "10", "20", -1, -1)
            sv갑용지1.Cells(j, 12).Text = TRA(arr(i)(4), "10", "20", -1, -1)
            sv갑용지1.Cells(j, 10).Font = Font금액
            sv갑용지1.Cells(j, 12).Font = Font금액

        Next i

        ' In tax-exempt mode, column 12 on detail rows 29 to 33 is blanked after it was filled
        ' above and widened to three columns. Rows 29 to 33 are the same rows the five-entry loop
        ' just wrote.
        If is면세 Then
            With o인쇄.Fp갑.Sheets(0)
                If WORK = "수수료" Then
                    .Cells(36, 1).Text = SUBS(.Cells(36, 1).Text, 2, 10000000)
                    .Cells(22, 10).Text = STRT(.Cells(22, 10).Text, " (면세포함)", "")
                    For i = 29 To 33
                        .Cells(i, 12).Text = ""
                        .Cells(i, 12).ColumnSpan = 3
                    Next i
                Else
                    .Cells(36, 1).Text = SUBS(.Cells(36, 1).Text, 2, 10000000)
                    .Cells(22, 10).Text = STRT(.Cells(22, 10).Text, " (면세포함)", "")
                    For i = 29 To 33
                        .Cells(i, 12).Text = ""
                        .Cells(i, 12).ColumnSpan = 3
                    Next i
                End If
            End With
        End If

        ' The continuation page count is the ceiling of (entries beyond the first five) divided by
        ' 20. For 46 entries, (46 - 5) / 20 = 2.05, which rounds up to 3 sheets, so TotalPage
        ' becomes 4. For 25 entries, 20 / 20 = 1 exactly, which gives 1 sheet.
        If arr.Count > 5 Then
            Dim aaaa As Decimal
            aaaa = (arr.Count - 5) / 20
            If aaaa > Int(aaaa) Then
                aaaa = Int(aaaa) + 1
            Else
                aaaa = Int(aaaa)
            End If

            config.TotalPage = (aaaa + 1)
            For i = 1 To aaaa
                ' Each page gets its own clone of the Fp매출을S template, so filling one sheet does
                ' not change the others.
                o인쇄.Fp을.Sheets.Add(fpUTIL.fpClone(Fp매출을S))
            Next i
        End If

        ' ff is shared across all continuation sheets and is not reset for each sheet. It starts
        ' at 4 and is incremented before use, so the first sheet begins at arr(5), the first entry
        ' not printed on the summary page.
        Dim ff As Integer = 4
        For i = 0 To o인쇄.Fp을.Sheets.Count - 1
            Dim sv구매증빙 = o인쇄.Fp을.Sheets(i)

            With sv구매증빙
                .DefaultStyle.Font = New Font("System", 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
                .DefaultStyle.CellType = FpDzm
                .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                .DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                With .PrintInfo
                    .ShowColumnHeaders = False
                    .ShowGrid = False
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                    .ShowBorder = False
                End With

                .Cells(3, 1).Text = WORK & " 세금계산서합계표"
                .Cells(4, 1).Text = p년기
                .Cells(6, 9).Text = config.svCOMPNO
                .Cells(8, 2).Text = "| 코                     드 |"
                ' The page label counts the summary as page 1, so sheet index 0 shows 2.
                .Cells(31, 10).Text = "계     " & CStr(i + 2) & "     장"

                .Cells(31, 2).Text = "[ " & WORK & "건수※년월단위거래(발신) " & WORK & "거래(수신)]합계표로 이번 증빙은 포함되지 않습니다."
                .Cells(9, 7).Text = 비율
                .Cells(9, 9).Text = 비율
                .Cells(9, 7).Font = Font갑
                .Cells(9, 9).Font = Font갑

                ' Each sheet takes up to 20 entries on rows 10 to 29. With 46 entries, sheet 0
                ' lists indexes 5 to 24, sheet 1 lists 25 to 44, and sheet 2 lists 45 and then
                ' stops at the Exit For.
                For j As Integer = 0 To 19
                    ff = ff + 1
                    If ff > arr.Count - 1 Then Exit For
                    Dim ggg As Integer
                    ggg = 10 + j
                    ' The printed sequence number is ff + 1, so numbering runs on from the summary
                    ' page's five rows, starting at 6.
                    .Cells(ggg, 2).Text = ff + 1
                    .Cells(ggg, 3).Text = arr(ff)(0)
                    .Cells(ggg, 4).Text = arr(ff)(1)
                    .Cells(ggg, 5).Text = arr(ff)(2)
                    .Cells(ggg, 7).Text = TRA(arr(ff)(3), "10", "20", -1, -1)
                    .Cells(ggg, 9).Text = TRA(arr(ff)(4), "10", "20", -1, -1)
                    .Cells(ggg, 7).Font = Font금액
                    .Cells(ggg, 9).Font = Font금액
                Next j
                .Cells(33, 1).Text = "[" & WORK & "건수※ 면세사업으로 총위 ]합계표로 발급가능하며 첨부해야 합니다."
                If is면세 Then
                    .Cells(3, 1).Text = STRT(.Cells(3, 1).Text, "면세포함", "")
                    .Cells(31, 2).Text = STRT(.Cells(31, 2).Text, "면세포함", "")

                    .Cells(33, 1).Text = SUBS(.Cells(33, 1).Text, 2, 10000000)
                    If WORK = "수수료" Then
                        .Cells(8, 7).Text = STRT(.Cells(8, 7).Text, " (면세포함)", "")
                    Else
                        .Cells(8, 7).Text = STRT(.Cells(8, 7).Text, " (면세포함)", "")
                    End If
                    .Cells(8, 9).Text = "면세포함"
                    .Cells(8, 9).RowSpan = 2
                    .Cells(8, 9).ColumnSpan = 2
                    .Cells(8, 9).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Empty))

                    ' In tax-exempt mode, the tax column on every detail row of the sheet, rows 10
                    ' to 29, is cleared and spans two columns, even on rows that received no
                    ' entry.
                    For j As Integer = 10 To 29
                        .Cells(j, 9).ColumnSpan = 2
                        .Cells(j, 9).Text = ""
                    Next j
                End If
            End With
        Next i

        ' The preview form receives the assembled o인쇄, holding both the summary spread and the
        ' continuation spread. ShowDialog is modal, so this method returns only after the preview
        ' is closed.
        aaa.PD = o인쇄

        '인쇄미리보기 화면  출력
        aaa.autoCenter = True
        aaa.is중간범위인쇄 = True
        aaa.ShowDialog()
        aaa.Dispose()
    End Sub
End Class
