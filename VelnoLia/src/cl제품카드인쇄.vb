Public Class cl제품카드인쇄
    Inherits System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' When True, each page drawn within the range is also saved as a PNG under c:\patient\, named
    ''' from the page number via Util.STRZERO.
    ''' </summary>
    Public is이메일 As Boolean = False
    Public f As VelnoLia.fp유틸
    Public nOutMargV As Double = 0
    Public nOutMargH As Double = 0
    Public nOutMargB As Double = 0
    Public nCharH As Decimal
    Public nCharV As Decimal
    Public n대용여백주기 As Integer

    ''' <summary>
    ''' Fp갑 draws only page 1, and Fp을 draws every later page using sheet page index config.Page -
    ''' 2.
    ''' </summary>
    Public Fp갑 As FarPoint.Win.Spread.FpSpread
    Public Fp을 As FarPoint.Win.Spread.FpSpread

    Private font_print As New Font("Linepr17", 8, FontStyle.Regular, GraphicsUnit.Point)
    Private brush_print As New SolidBrush(Color.Black)
    Private nSheetWidth As Integer = 0

    Private Sheet1H As Integer
    Private Sheet1W As Integer

    Private Sheet2W As Integer
    Private Sheet2H As Integer

    Private Sheet3W As Integer
    Private Sheet3H As Integer

    Private nYposi As Integer

    Private n_PageHeight As Integer
    Private n_PageWidth As Integer

    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)

        MyBase.OnBeginPrint(ev)
        n_PageHeight = DefaultPageSettings.PaperSize.Height
        n_PageWidth = DefaultPageSettings.PaperSize.Width

        ' Vertical unit is one hundredth of the paper height, so a height of 1169 gives 11.69, and
        ' the top offset of five units adds 58.45.
        nCharV = CDec(n_PageHeight / 100)
        nCharH = font_print.Size * 0.74
        nSheetWidth = 0

        Dim nCntR As Integer
        ' Only visible columns of Fp갑's first sheet count toward the width used to centre every
        ' page, including those drawn from Fp을.
        For nCntR = 0 To Fp갑.Sheets(0).ColumnCount - 1
            If Fp갑.Sheets(0).Columns(nCntR).Visible = True Then
                nSheetWidth += Fp갑.Sheets(0).Columns(nCntR).Width
            End If
        Next

    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        MyBase.OnPrintPage(e)

        Dim ny2 As Integer = CInt(e.PageBounds.Y + Sheet1H + nOutMargV)
        ' The page counter lives in config and is bumped before any check, so the first call
        ' handles page 1.
        config.Page += 1

        Dim nLeft As Integer
        Dim nTop As Integer
        Dim nW As Integer
        Dim nH As Integer

        ' For a page width of 827 and a sheet width of 600, this gives CInt(113.5) = 114.
        nLeft = CInt((e.PageBounds.Width - nSheetWidth) / 2)
        nTop = Convert.ToInt32(ny2 + nCharV * 5)
        nW = n_PageWidth
        nH = n_PageHeight

        If nLeft + n대용여백주기 <> 0 Then
            nLeft = nLeft + n대용여백주기
        End If

        Dim rec_print As New Rectangle(nLeft, nTop, nW, n_PageHeight)

        ' With no pages to print, the counter resets and printing stops before anything is drawn.
        If config.TotalPage = 0 Then
            config.Page = 0
            e.HasMorePages = False
            Exit Sub
        End If

        ' Pages before PageStart still advance the counter but draw nothing.
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
            Dim pw As Integer = e.PageBounds.Width
            Dim ph As Integer = e.PageBounds.Height

            ' If PageBounds reports zero width, the bitmap is sized from the printable area
            ' instead.
            If pw = 0 Then
                pw = e.PageSettings.PrintableArea.Width
                ph = e.PageSettings.PrintableArea.Height
            End If

            ' The same rectangle is drawn to both the printer and this bitmap, so the saved image
            ' mirrors the printed page.
            Dim Bit As New System.Drawing.Bitmap(pw, ph)
            Dim gr As Graphics = System.Drawing.Graphics.FromImage(Bit)

            If config.Page = 1 Then
                Fp갑.OwnerPrintDraw(e.Graphics, rec_print, 0, 1)
                Fp갑.OwnerPrintDraw(gr, rec_print, 0, 1)

            Else
                Fp을.OwnerPrintDraw(e.Graphics, rec_print, config.Page - 2, 1)
                Fp을.OwnerPrintDraw(gr, rec_print, config.Page - 2, 1)
            End If

            If is이메일 = True Then
                Bit.Save("c:\patient\" & Util.STRZERO(config.Page, 3) & ".png", System.Drawing.Imaging.ImageFormat.Png)
            End If
            gr.Dispose()
            Bit.Dispose()
        End If

        ' Printing stops at whichever of TotalPage or PageEnd is reached first, for example after
        ' page 3 when TotalPage is 5 and PageEnd is 3, and resetting Page lets the next run start
        ' at 1.
        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If

    End Sub
End Class
