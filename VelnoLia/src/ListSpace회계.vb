Imports FarPoint.Win.Spread

''' <summary>
''' Renders vouchers by refilling one template sheet for each record and drawing it into one of up
''' to three stacked slots on the page, with print state kept in fields between OnBeginPrint and the
''' OnPrintPage calls that follow.
''' </summary>
Friend Class ListSpace회계
    Inherits System.Drawing.Printing.PrintDocument

    Public f As fp유틸

    ''' <summary>
    ''' Slot (1 to 3) where the first voucher of the first page is placed; later pages always start
    ''' at slot 1.
    ''' </summary>
    Public n시작위치 As Integer = 1
    Dim i행 As Integer

    ''' <summary>
    ''' When True, the total cells stay blank except on the last record, which shows the sums
    ''' accumulated in drPageTotalSUPAMT and drPageTotalVAT.
    ''' </summary>
    Public ck끝페이지총계 As Boolean = False

    Dim nMergeRowHeight As Decimal
    Dim nMaxRowHeight As Decimal

    Dim drPageTotalSUPAMT As Decimal
    Dim drPageTotalVAT As Decimal

    ''' <summary>
    ''' Test mode draws the template and its two clones once, without reading any row of FpS.
    ''' </summary>
    Public is테스트 As Boolean = False

    Public c광고문구 As String

    Public nOutMargV As Double = 0
    Public nOutMargH As Double = 0
    Public nOutMargB As Double = 0


    Dim fnt As New Font(StringPool(1393068), 8, FontStyle.Regular, GraphicsUnit.Point)
    Dim brush As New SolidBrush(System.Drawing.Color.Black)

    Dim nColWidth(4) As Integer
    Dim nRowHeight(4) As Integer


    Public Fp회계전표 As FarPoint.Win.Spread.FpSpread


    Public Fp회계전표2 As FarPoint.Win.Spread.FpSpread
    Public Fp회계전표3 As FarPoint.Win.Spread.FpSpread

    Public al회계전표 As ArrayList

    Public nCharH As Decimal
    Public nCharV As Decimal

    Dim nStartPageV As Integer
    Dim nStartPageH As Integer
    Dim nStartPageB As Integer
    Dim nPaperHeight As Integer
    Dim nPaperWidth As Integer

    Dim nPrintRowStart As Integer
    Dim nPrintRowMax As Integer
    Dim nPrintRowEnd As Integer

    ''' <summary>
    ''' Source grid with one row per voucher; its columns are looked up by name through f.pos.
    ''' </summary>
    Public FpS As FarPoint.Win.Spread.SheetView


    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)



        nPaperHeight = DefaultPageSettings.PaperSize.Height
        nPaperWidth = DefaultPageSettings.PaperSize.Width

        ' Paper size is in hundredths of an inch, so a page 1100 high gives nCharV = 11.
        nCharV = nPaperHeight / 100

        ' An 8-point font gives nCharH = 5.92, which is used as the unit for the left indent.
        nCharH = fnt.Size * 0.74

        '테두리 넓이와 높이를 구한다..
        arrIntFILL(nColWidth, 0)
        arrIntFILL(nRowHeight, 0)


        Dim i As Integer

        For i = 0 To Fp회계전표.Sheets(0).ColumnCount - 1
            nColWidth(0) += Fp회계전표.Sheets(0).Columns(i).Width
        Next

        For i = 0 To Fp회계전표.Sheets(0).RowCount - 1
            ' Each slot's height is the template's total row height plus one per row, so 25 rows
            ' of 20 give 525.
            nRowHeight(0) += Fp회계전표.Sheets(0).Rows(i).Height + 1
        Next

        ' The clones copy the template as it is now, so a test print shows its current content in
        ' all three slots.
        If Fp회계전표2 IsNot Nothing Then Fp회계전표2.Dispose()
        If Fp회계전표3 IsNot Nothing Then Fp회계전표3.Dispose()
        Fp회계전표2 = New FarPoint.Win.Spread.FpSpread
        Fp회계전표3 = New FarPoint.Win.Spread.FpSpread

        Fp회계전표2.Sheets.Add(fpUTIL.fpClone(Me.Fp회계전표.Sheets(0)))
        Fp회계전표3.Sheets.Add(fpUTIL.fpClone(Me.Fp회계전표.Sheets(0)))

        ' In test mode, nPrintRowStart and nPrintRowMax keep whatever values they already have.
        If is테스트 = False Then
            nPrintRowStart = 0
            nPrintRowMax = FpS.RowCount
        End If

        ' These are reset for each print job, so a second Print starts again from n시작위치 with zero
        ' totals.
        i행 = n시작위치
        drPageTotalSUPAMT = 0
        drPageTotalVAT = 0


    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)


        Dim y As Integer = e.PageBounds.Y + nStartPageV + nOutMargV
        Dim r As Integer
        Dim c As Integer
        Dim w As Integer


        ' The indent is two character widths from the page edge; 2 × 5.92 rounds to 12 when stored
        ' in the Integer.
        Dim x As Integer = (e.PageBounds.X) + (nCharH * 2)
        y = y + (nCharV * 0)


        w = nPaperWidth
        c = nRowHeight(0) + nRowHeight(0) + nRowHeight(0)
        Dim rect1 As New Rectangle(x, y, w, nRowHeight(0))
        Dim rect2 As New Rectangle(x, y + nRowHeight(0), w, nRowHeight(0))
        Dim rect3 As New Rectangle(x, y + nRowHeight(0) + nRowHeight(0), w, nRowHeight(0))

        ' Page, PageStart, PageEnd and TotalPage are class members shared across calls; Page
        ' counts the pages of this job.
        Page += 1

        Dim cxx As Integer


        If is테스트 Then

            ' A test print is always a single page, because the check at the end sees Page >=
            ' TotalPage.
            TotalPage = 1
            Fp회계전표.OwnerPrintDraw(e.Graphics, rect1, 0, 1)
            Fp회계전표2.OwnerPrintDraw(e.Graphics, rect2, 0, 1)
            Fp회계전표3.OwnerPrintDraw(e.Graphics, rect3, 0, 1)

        Else

            ' This is the last slot index for the page: cfgJPR_EA = 0 allows slots up to 2 and 1
            ' allows up to 3, while any slot above 3 still uses up a record but draws nothing.
            cxx = cfgJPR_EA + 2

            For r = i행 To cxx

                ' Pages outside PageStart..PageEnd still use up their records below, so page
                ' numbers match a full print, but their vouchers are not filled and not added to
                ' the running totals.
                If Page >= PageStart And Page <= PageEnd Then

                    ' The template is overwritten for every record, so it has to be drawn right
                    ' after it is filled and before the next record.
                    SET회계(nPrintRowStart)

                    Select Case r
                        Case 1
                            Fp회계전표.OwnerPrintDraw(e.Graphics, rect1, 0, 1)
                        Case 2
                            Fp회계전표.OwnerPrintDraw(e.Graphics, rect2, 0, 1)
                        Case 3
                            Fp회계전표.OwnerPrintDraw(e.Graphics, rect3, 0, 1)
                    End Select

                End If

                ' The job moves to the next record whether or not it was drawn, and reaching
                ' nPrintRowMax ends the job with the page count stored in TotalPage.
                nPrintRowStart = nPrintRowStart + 1
                If nPrintRowStart >= nPrintRowMax Then

                    TotalPage = Page
                    Page = 0

                    e.HasMorePages = False
                    Exit Sub
                End If


            Next r

            ' Only the first page uses n시작위치.
            i행 = 1

        End If


        ' Printing also stops once Page reaches TotalPage or PageEnd; otherwise the printer calls
        ' OnPrintPage again.
        If (Page >= TotalPage) Or (Page >= PageEnd) Then
            Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If


    End Sub


    Private Sub SET회계전표_공란()
        ' Only data is cleared in rows 0–24 and columns 0–10, so no text from the previous voucher
        ' carries over while the formatting stays.
        Fp회계전표.Sheets(0).ClearRange(0, 0, 25, 11, True)
    End Sub

    Private Sub SET회계(ByVal a As Integer)

        Dim da As Date
        Dim r As Integer
        Dim w As Integer


        ' Gives nine detail lines with totals on row 23, or five lines with totals on row 15.
        If cfgJPR_EA = 0 Then
            w = 9
        Else
            w = 5
        End If

        SET회계전표_공란()
        da = CTOD(FpS.Cells(a, f.pos(StringPool(1393078), True, True)).Text)

        With Fp회계전표.Sheets(0)
            .Cells(1, 5).Text = FpS.Cells(a, f.pos(StringPool(1393090), True, True)).Text
            .Cells(3, 2).Text = sv공급자대체(StringPool(1393102), "", "", False, 0)
            .Cells(3, 6).Text = Util.drSTR(da.Year, 4)
            .Cells(3, 7).Text = Util.drSTR(da.Month, 2)
            .Cells(3, 8).Text = Util.drSTR(da.Day, 2)

            Dim nno As Integer
            If cfg숫자(StringPool(1393110), StringPool(1393130), "") = 0 Then
                nno = FpS.Cells(a, f.pos(StringPool(1393136), True, True)).Text
                ' The voucher number is the source number, then a separator, then the 1-based
                ' record index padded to four digits, so record a = 6 gives "0007".
                .Cells(3, 9).Text = nno & StringPool(1393148) & Util.STRZERO(a + 1, 4)
                .Cells(3, 9).HorizontalAlignment = CellHorizontalAlignment.Left
            End If


            Dim rr As Integer

            For r = 1 To w

                ' Each detail line takes two template rows: r = 1 lands on row 5, r = 5 on row 13
                ' and r = 9 on row 21, which leaves row 15 or 23 free for the totals.
                rr = 5 + ((r - 1) * 2)

                .Cells(rr, 1).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(rr, 1).Text = FpS.Cells(a, f.pos(StringPool(1393154) & r, True, True)).Text

                .Cells(rr, 3).HorizontalAlignment = CellHorizontalAlignment.Right
                ' The amount shown depends on whether the account text on that side is filled, and
                ' each branch reads a different source column.
                If .Cells(rr, 1).Text.Trim <> "" Then
                    .Cells(rr, 3).Text = TRG(Val(FpS.Cells(a, f.pos(StringPool(1393172) & r, True, True)).Text), xxPICGUM, StringPool(1393186))
                Else
                    .Cells(rr, 3).Text = TRG(Val(FpS.Cells(a, f.pos(StringPool(1393192) & r, True, True)).Text), xxPICGUM, StringPool(1393206))
                End If


                .Cells(rr, 5).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(rr, 5).Text = FpS.Cells(a, f.pos(StringPool(1393212) & r, True, True)).Text

                .Cells(rr, 9).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(rr, 9).Text = FpS.Cells(a, f.pos(StringPool(1393220) & r, True, True)).Text

                .Cells(rr, 10).HorizontalAlignment = CellHorizontalAlignment.Right
                If .Cells(rr, 9).Text.Trim <> "" Then
                    .Cells(rr, 10).Text = TRG(Val(FpS.Cells(a, f.pos(StringPool(1393238) & r, True, True)).Text), xxPICGUM, StringPool(1393252))
                Else
                    .Cells(rr, 10).Text = TRG(Val(FpS.Cells(a, f.pos(StringPool(1393258) & r, True, True)).Text), xxPICGUM, StringPool(1393272))
                End If


                .Cells(rr + 1, 5).HorizontalAlignment = CellHorizontalAlignment.Left
                ' The row below each line holds a second text field in column 5.
                .Cells(rr + 1, 5).Text = FpS.Cells(a, f.pos(StringPool(1393278) & r, True, True)).Text


            Next

            ' These sums grow for every voucher that is filled, whichever total mode is active.
            drPageTotalSUPAMT += drVAL(FpS.Cells(a, f.pos(StringPool(1393288), True, True)).Text, True)
            drPageTotalVAT += drVAL(FpS.Cells(a, f.pos(StringPool(1393300), True, True)).Text, True)

            If cfgJPR_EA = 0 Then
                .Cells(23, 3).HorizontalAlignment = CellHorizontalAlignment.Right

                .Cells(23, 10).HorizontalAlignment = CellHorizontalAlignment.Right

                If ck끝페이지총계 = False Then

                    .Cells(23, 3).Text = TRG(drVAL(FpS.Cells(a, f.pos(StringPool(1393312), True, True)).Text, True), xxPICGUM, StringPool(1393324))
                    .Cells(23, 10).Text = TRG(drVAL(FpS.Cells(a, f.pos(StringPool(1393330), True, True)).Text, True), xxPICGUM, StringPool(1393342))
                Else
                    ' Only the last source record shows the running totals, and on earlier
                    ' vouchers these cells stay cleared.
                    If a = nPrintRowMax - 1 Then
                        .Cells(23, 3).Text = TRG(drPageTotalSUPAMT, xxPICGUM, StringPool(1393348))
                        .Cells(23, 10).Text = TRG(drPageTotalVAT, xxPICGUM, StringPool(1393354))

                    End If
                End If
            Else


                .Cells(15, 3).HorizontalAlignment = CellHorizontalAlignment.Right

                .Cells(15, 10).HorizontalAlignment = CellHorizontalAlignment.Right

                ' Same total rules as the nine-line layout, applied to row 15.
                If ck끝페이지총계 = False Then

                    .Cells(15, 3).Text = TRG(drVAL(FpS.Cells(a, f.pos(StringPool(1393360), True, True)).Text, True), xxPICGUM, StringPool(1393372))
                    .Cells(15, 10).Text = TRG(drVAL(FpS.Cells(a, f.pos(StringPool(1393378), True, True)).Text, True), xxPICGUM, StringPool(1393390))
                Else
                    If a = nPrintRowMax - 1 Then
                        .Cells(15, 3).Text = TRG(drPageTotalSUPAMT, xxPICGUM, StringPool(1393396))
                        .Cells(15, 10).Text = TRG(drPageTotalVAT, xxPICGUM, StringPool(1393402))

                    End If
                End If

            End If

        End With

    End Sub

End Class
