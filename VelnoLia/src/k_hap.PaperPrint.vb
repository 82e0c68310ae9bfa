Option Strict Off
Option Explicit On
Imports dNet
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports System.Drawing
Partial Public Class k_hap
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first group's rows are kept in a list and totalled, while the other rows are only
    ''' totalled. The main sheet gets the overall and per-group totals and up to 10 detail rows.
    ''' Continuation sheets then take 20 rows each, and both are handed to the preview as one print
    ''' job.
    ''' </summary>
    Public Sub F종이계산서용인쇄()
        Dim prn As k_hap인쇄
        Dim list As ArrayList
        Dim markText, regNo As String
        Dim preview As frmPREVIEW
        Dim numFont, smallFont As Font
        Dim idx, itemIdx As Integer
        Dim textType As TextCellType
        Dim row As Integer
        ' Two sets of running totals, one per group. As Decimal locals they start at zero, so a
        ' group with no rows prints 0 counts and amounts.
        Dim bizAmount, bizSheets, bizCount, bizTax, perAmount, perSheets, perCount, perTax As Decimal
        Dim pageIdx As Integer
        Dim pages As Decimal

        prn = New k_hap인쇄()
        preview = New frmPREVIEW()
        ' Multiline and word wrap are set on this one cell type, which becomes the default for the
        ' main sheet and for every continuation sheet.
        textType = New TextCellType()
        textType.Multiline = True
        textType.WordWrap = True

        ' WORK picks which main form prints. For Fp매입갑 the first 17 row heights and every column
        ' width are copied from Fp매출갑, so both print with one layout; Fp매입갑 must have at least 17
        ' rows and as many columns as Fp매출갑.
        If WORK = "" Then
            prn.Fp갑 = Fp매출갑
        Else
            For idx = 0 To 16
                Fp매입갑.Sheets(0).Rows(idx).Height = Fp매출갑.Sheets(0).Rows(idx).Height
            Next
            For idx = 0 To Fp매출갑.Sheets(0).ColumnCount - 1
                Fp매입갑.Sheets(0).Columns(idx).Width = Fp매출갑.Sheets(0).Columns(idx).Width
            Next
            prn.Fp갑 = Fp매입갑
        End If

        ' Each entry is a five-element Object array: the registration text, one cell's text, then
        ' three drVAL values. Only rows in the first group are added, so the detail rows list that
        ' group alone.
        list = New ArrayList()
        smallFont = New Font("", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        numFont = New Font("", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        ' markText is set once and never changed, so every cell that receives it below gets the
        ' same text.
        markText = ""

        ' Each row goes to exactly one group, chosen by the SUBS test on its registration text.
        ' With 3 rows of which 2 pass, bizCount is 2 and perCount is 1.
        For row = 0 To o.fpS.RowCount - 1
            regNo = o.fpS.Cells(row, o.pos("", True)).Text
            If util.SUBS(regNo, 4, 1) = "" Then
                bizCount = bizCount + 1
                bizSheets = bizSheets + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
                bizAmount = bizAmount + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
                bizTax = bizTax + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
                list.Add(New Object() {regNo, _
                    o.fpS.Cells(row, o.pos("", True)).Text, _
                    util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True), _
                    util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True), _
                    util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)})
            Else
                perCount = perCount + 1
                perSheets = perSheets + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
                perAmount = perAmount + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
                perTax = perTax + util.drVAL(o.fpS.Cells(row, o.pos("", True)).Text, True)
            End If
        Next

        ' The default style and print settings are set before any cell is written. Headers, grid
        ' and border are turned off so only the form's own cells print.
        With prn.Fp갑.Sheets(0)
            .DefaultStyle.Font = New Font("", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
            .DefaultStyle.CellType = textType
            .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
            .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
            With .PrintInfo
                .ShowColumnHeaders = False
                .ShowGrid = False
                .ShowRowHeaders = False
                .Preview = True
                .UseMax = False
                .ShowBorder = False
            End With
            .Cells(4, 1).Text = p년기
            .Cells(8, 5).Text = VatUtil.sv공급자대체("", "", p사업자번호, False, 0)
            .Cells(8, 12).Text = VatUtil.sv공급자대체("", "", p사업자번호, False, 0)
            .Cells(9, 5).Text = VatUtil.sv공급자대체("", "", p사업자번호, False, 0)
            .Cells(9, 12).Text = VatUtil.sv공급자대체("", "", p사업자번호, False, 0)
            .Cells(9, 12).Font = smallFont
            .Cells(10, 5).Text = p기간
            ' Year, month and day use default string conversion, so a single-digit month or day
            ' prints without a leading zero.
            .Cells(10, 12).Text = config.x서버시계.Year & "" & config.x서버시계.Month & "" & config.x서버시계.Day & ""
            .Cells(15, 9).Text = markText
            .Cells(15, 13).Text = markText
            .Cells(15, 9).Font = smallFont
            .Cells(15, 13).Font = smallFont
            ' For tax-exempt returns two captions pass through STRT. Cell (14,13) is cleared and
            ' merged over 2 rows and 2 columns, with a dotted border on three sides and none on
            ' the fourth.
            If is면세 Then
                .Cells(3, 1).Text = util.STRT(.Cells(3, 1).Text, "", "")
                .Cells(12, 1).Text = util.STRT(.Cells(12, 1).Text, "", "")
                .Cells(14, 13).Text = ""
                .Cells(14, 13).Font = smallFont
                .Cells(14, 13).ColumnSpan = 2
                .Cells(14, 13).RowSpan = 2
                .Cells(14, 13).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted))
            End If
            ' The two layouts differ. The first has three total rows (16 for both groups, 17 for
            ' the first group, 18 for the second) and detail rows from 24. The second has one
            ' total row for the first group only, and its detail rows and markers sit two rows
            ' higher.
            If WORK = "" Then
                .Cells(23, 9).Text = markText
                .Cells(23, 13).Text = markText
                .Cells(23, 9).Font = smallFont
                .Cells(23, 13).Font = smallFont
                .Cells(17, 2).Text = ""
                .Cells(18, 2).Text = ""
                .Cells(22, 2).Text = ""
                .Cells(34, 13).Text = ""
                ' Row 16 adds the groups together: 2 first-group invoices and 1 other give 3.
                .Cells(16, 4).Text = CStr(perCount + bizCount)
                .Cells(16, 7).Text = CStr(perSheets + bizSheets)
                .Cells(16, 9).Text = util.TRA(perAmount + bizAmount, "", "", -1, -1)
                .Cells(16, 13).Text = util.TRA(perTax + bizTax, "", "", -1, -1)
                .Cells(17, 4).Text = CStr(bizCount)
                .Cells(17, 7).Text = CStr(bizSheets)
                .Cells(17, 9).Text = util.TRA(bizAmount, "", "", -1, -1)
                .Cells(17, 13).Text = util.TRA(bizTax, "", "", -1, -1)
                .Cells(18, 4).Text = CStr(perCount)
                .Cells(18, 7).Text = CStr(perSheets)
                .Cells(18, 9).Text = util.TRA(perAmount, "", "", -1, -1)
                .Cells(18, 13).Text = util.TRA(perTax, "", "", -1, -1)
                .Cells(16, 9, 18, 9).Font = numFont
                .Cells(16, 13, 18, 13).Font = numFont
                .Cells(23, 10).Text = markText
                .Cells(23, 12).Text = markText
                .Cells(23, 10).Font = smallFont
                .Cells(23, 12).Font = smallFont
                If is면세 Then
                    .Cells(14, 9).Text = util.STRT(.Cells(14, 9).Text, "", "")
                    ' Exempt returns blank the tax column on all three total rows after it was
                    ' filled above.
                    .Cells(16, 13, 18, 13).Text = ""
                    .Cells(22, 12).Text = ""
                    .Cells(22, 12).Font = smallFont
                    .Cells(22, 12).ColumnSpan = 3
                    .Cells(22, 12).RowSpan = 2
                    .Cells(22, 12).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted))
                    ' SUBS from position 2 with a very large length keeps the rest of each caption
                    ' in row 22 from that position on.
                    For idx = 1 To 11
                        .Cells(22, idx).Text = util.SUBS(.Cells(22, idx).Text, 2, 10000000)
                    Next
                End If
            Else
                .Cells(21, 9).Text = markText
                .Cells(21, 13).Text = markText
                .Cells(21, 9).Font = smallFont
                .Cells(21, 13).Font = smallFont
                .Cells(20, 2).Text = ""
                .Cells(32, 13).Text = ""
                .Cells(16, 4).Text = CStr(bizCount)
                .Cells(16, 7).Text = CStr(bizSheets)
                .Cells(16, 9).Text = util.TRA(bizAmount, "", "", -1, -1)
                .Cells(16, 13).Text = util.TRA(bizTax, "", "", -1, -1)
                .Cells(16, 9).Font = numFont
                .Cells(16, 13).Font = numFont
                .Cells(21, 10).Text = markText
                .Cells(21, 12).Text = markText
                .Cells(21, 10).Font = smallFont
                .Cells(21, 12).Font = smallFont
                ' This is the second layout's exempt variant: only its single total row loses the
                ' tax figure, and its merged note cell sits at row 20.
                If is면세 Then
                    .Cells(14, 9).Text = util.STRT(.Cells(14, 9).Text, "", "")
                    .Cells(16, 13).Text = ""
                    .Cells(16, 13).ColumnSpan = 2
                    .Cells(20, 12).Text = ""
                    .Cells(20, 12).Font = smallFont
                    .Cells(20, 12).ColumnSpan = 3
                    .Cells(20, 12).RowSpan = 2
                    .Cells(20, 12).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted))
                    For idx = 1 To 11
                        .Cells(20, idx).Text = util.SUBS(.Cells(20, idx).Text, 2, 10000000)
                    Next
                End If
            End If
        End With

        ' Fp매출을 holds the continuation pages for both layouts. Its sheets are cleared so none are
        ' left from an earlier print. TotalPage stays 1 unless more than 10 items exist.
        prn.Fp을 = Fp매출을
        prn.Fp을.Sheets.Clear()
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1

        ' At most the first 10 list items go on the main form. The loop stops early when the list
        ' is shorter, leaving the remaining detail rows as the form had them.
        For idx = 0 To 9
            If idx > list.Count - 1 Then
                Exit For
            End If
            With prn.Fp갑.Sheets(0)
                If WORK = "" Then
                    ' The start row matches the layout chosen above: 24 for the three-total-row
                    ' form, 22 for the other.
                    row = 24 + idx
                Else
                    row = 22 + idx
                End If
                .Cells(row, 3).Text = CStr(list(idx)(0))
                .Cells(row, 6).Text = CStr(list(idx)(1))
                .Cells(row, 8).Text = CStr(list(idx)(2))
                ' Under Option Strict Off the list holds Objects, so the amounts are converted
                ' with CDec before formatting.
                .Cells(row, 10).Text = util.TRA(CDec(list(idx)(3)), "", "", -1, -1)
                .Cells(row, 12).Text = util.TRA(CDec(list(idx)(4)), "", "", -1, -1)
                .Cells(row, 10).Font = numFont
                .Cells(row, 12).Font = numFont
            End With
        Next

        ' This runs after the detail rows are written. It blanks column 12 on the same 10 rows,
        ' which removes the tax amounts just placed there, and widens those cells to 3 columns.
        If is면세 Then
            With prn.Fp갑.Sheets(0)
                If WORK = "" Then
                    .Cells(36, 1).Text = util.SUBS(.Cells(36, 1).Text, 2, 10000000)
                    .Cells(22, 10).Text = util.STRT(.Cells(22, 10).Text, "", "")
                    For idx = 24 To 33
                        .Cells(idx, 12).Text = ""
                        .Cells(idx, 12).ColumnSpan = 3
                    Next
                Else
                    .Cells(34, 1).Text = util.SUBS(.Cells(34, 1).Text, 2, 10000000)
                    .Cells(20, 10).Text = util.STRT(.Cells(20, 10).Text, "", "")
                    For idx = 22 To 31
                        .Cells(idx, 12).Text = ""
                        .Cells(idx, 12).ColumnSpan = 3
                    Next
                End If
            End With
        End If

        ' Extra pages are the ceiling of the overflow over 20. With 35 items, 25/20 = 1.25 gives 2
        ' pages and TotalPage 3. With 30 items, 20/20 = 1 gives 1 page and TotalPage 2.
        If list.Count > 10 Then
            pages = (list.Count - 10) / 20
            If pages > Int(pages) Then
                pages = Int(pages) + 1
            Else
                pages = Int(pages)
            End If
            config.TotalPage = CInt(pages + 1)
            For pageIdx = 1 To CInt(pages)
                ' Every continuation sheet is built from fpClone on the Fp매출을S template, so all
                ' pages start from the same layout.
                prn.Fp을.Sheets.Add(fpUTIL.fpClone(Fp매출을S))
            Next
        End If

        ' itemIdx starts at 9 and is raised before each use, so the first continuation row shows
        ' item 10, the first one not on the main form. It carries across pages: page one gets
        ' items 10–29 and page two gets 30–49.
        itemIdx = 9
        For pageIdx = 0 To prn.Fp을.Sheets.Count - 1
            With prn.Fp을.Sheets(pageIdx)
                .DefaultStyle.Font = New Font("", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
                .DefaultStyle.CellType = textType
                .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
                .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
                With .PrintInfo
                    .ShowColumnHeaders = False
                    .ShowGrid = False
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                    .ShowBorder = False
                End With
                .Cells(3, 1).Text = WORK & ""
                .Cells(4, 1).Text = p년기
                .Cells(6, 9).Text = config.svCOMPNO
                .Cells(8, 2).Text = ""
                ' The page number is pageIdx + 2 because the main form counts as page 1.
                .Cells(31, 10).Text = "" & CStr(pageIdx + 2) & ""
                .Cells(31, 2).Text = "" & WORK & "" & WORK & ""
                .Cells(9, 7).Text = markText
                .Cells(9, 9).Text = markText
                .Cells(9, 7).Font = smallFont
                .Cells(9, 9).Font = smallFont
                ' Stopping when the list runs out leaves the rest of the last page's 20 rows
                ' empty. The page count above ensures no page is left with no items.
                For idx = 0 To 19
                    itemIdx = itemIdx + 1
                    If itemIdx > list.Count - 1 Then
                        Exit For
                    End If
                    row = 10 + idx
                    ' The serial number is itemIdx + 1, so numbering continues from the main form,
                    ' with 11 as the first continuation row.
                    .Cells(row, 2).Text = CStr(itemIdx + 1)
                    .Cells(row, 3).Text = CStr(list(itemIdx)(0))
                    .Cells(row, 4).Text = CStr(list(itemIdx)(1))
                    .Cells(row, 5).Text = CStr(list(itemIdx)(2))
                    .Cells(row, 7).Text = util.TRA(CDec(list(itemIdx)(3)), "", "", -1, -1)
                    .Cells(row, 9).Text = util.TRA(CDec(list(itemIdx)(4)), "", "", -1, -1)
                    .Cells(row, 7).Font = numFont
                    .Cells(row, 9).Font = numFont
                Next
                .Cells(33, 1).Text = "" & WORK & ""
                ' This exempt rewrite runs after the rows are filled. Blanking column 9 on rows
                ' 10–29 removes the tax amounts written in the loop above. Cell (8,9) is merged
                ' over 2 rows and 2 columns with the same three-sided dotted border as the main
                ' form.
                If is면세 Then
                    .Cells(3, 1).Text = util.STRT(.Cells(3, 1).Text, "", "")
                    .Cells(31, 2).Text = util.STRT(.Cells(31, 2).Text, "", "")
                    .Cells(33, 1).Text = util.SUBS(.Cells(33, 1).Text, 2, 10000000)
                    If WORK = "" Then
                        .Cells(8, 7).Text = util.STRT(.Cells(8, 7).Text, "", "")
                    Else
                        .Cells(8, 7).Text = util.STRT(.Cells(8, 7).Text, "", "")
                    End If
                    .Cells(8, 9).Text = ""
                    .Cells(8, 9).RowSpan = 2
                    .Cells(8, 9).ColumnSpan = 2
                    .Cells(8, 9).Border = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted))
                    For idx = 10 To 29
                        .Cells(idx, 9).ColumnSpan = 2
                        .Cells(idx, 9).Text = ""
                    Next
                End If
            End With
        Next

        ' The preview receives the whole print object, with main form and continuation sheets
        ' together. ShowDialog blocks until the preview is closed.
        preview.PD = prn
        preview.autoCenter = True
        preview.is중간범위인쇄 = True
        preview.ShowDialog()
        preview.Dispose()
    End Sub

End Class
