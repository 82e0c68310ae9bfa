''' <summary>
''' Prints the summary table of k_hap: page 1 draws the first sheet of Fp갑, and every later page
''' draws the next sheet of Fp을. The caller sets config.PageStart, PageEnd and TotalPage before the
''' preview; the page counter config.Page is shared with frmPREVIEW.
''' </summary>
Public Class k_hap인쇄
    Inherits System.Drawing.Printing.PrintDocument

    Public Fp갑 As FarPoint.Win.Spread.FpSpread
    Public Fp을 As FarPoint.Win.Spread.FpSpread

    Private nSheetWidth As Integer = 0

    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)
        ' Only visible columns of Fp갑's first sheet count toward the width used to centre every page.
        nSheetWidth = 0
        Dim nCntR As Integer
        For nCntR = 0 To Fp갑.Sheets(0).ColumnCount - 1
            If Fp갑.Sheets(0).Columns(nCntR).Visible = True Then
                nSheetWidth += Fp갑.Sheets(0).Columns(nCntR).Width
            End If
        Next
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        config.Page += 1

        If config.TotalPage = 0 Then
            config.Page = 0
            e.HasMorePages = False
            Exit Sub
        End If

        Dim nLeft As Integer = CInt((e.PageBounds.Width - nSheetWidth) / 2)
        If nLeft < 0 Then nLeft = 0
        Dim rec_print As New Rectangle(e.PageBounds.X + nLeft, e.PageBounds.Y, e.PageBounds.Width - nLeft, e.PageBounds.Height)

        ' Pages before PageStart still advance the counter but draw nothing.
        If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
            If config.Page = 1 Then
                Fp갑.OwnerPrintDraw(e.Graphics, rec_print, 0, 1)
            ElseIf Fp을 IsNot Nothing AndAlso config.Page - 2 < Fp을.Sheets.Count Then
                Fp을.OwnerPrintDraw(e.Graphics, rec_print, config.Page - 2, 1)
            End If
        End If

        If config.Page >= config.TotalPage Or config.Page >= config.PageEnd Then
            config.Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub
End Class
