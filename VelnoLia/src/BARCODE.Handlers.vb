Imports FarPoint.Win.Spread

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ' ■■■■■■■■■■■■■■■■■■■■ 폼 변수 ■■■■■■■■■■■■■■■■■■■■ ' 
    Private rsT As DataView
    ''' <summary>
    ''' While False, a combo box change is neither saved nor applied to xiValue3.
    ''' </summary>
    Dim xbStart As Boolean
#Region "▶ 폼 변수"

    ''' <summary>
    ''' Price standard, one-based: combo box index 0 gives 1, index 5 gives 6.
    ''' </summary>
    Private xiValue3 As Integer

#End Region

    Private Sub bt인쇄대기_Click(sender As Object, e As EventArgs) Handles bt인쇄대기.Click
        ' Clearing first means pressing the button twice rebuilds the queue instead of adding
        ' duplicate rows.
        fpS.RowCount = 0
        Dim 거래번호, 거래행, 품목행, 행 As Integer
        For 거래행 = 0 To Fp거래S.RowCount - 1
            ' Only cells whose value equals True pass, so unchecked or empty rows are skipped.
            If Fp거래S.Cells(거래행, 0).Value = True Then
                거래번호 = CInt(Fp거래S.Cells(거래행, 1).Value)
                ' The filter is replaced for each checked transaction, so rsT.Count and rsT(i)
                ' below refer only to the current filter.
                rsT.RowFilter = "" & CStr(거래번호)
                For 품목행 = 0 To rsT.Count - 1
                    Dim dr As DataRowView = rsT(품목행)
                    ' The grid grows by one row and every write below goes to that new last row.
                    fpS.RowCount += 1
                    행 = fpS.RowCount - 1
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Value = False
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr("") & "" & dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr(""))
                    ' The value goes through util.소수올림 before util.TRA formats it.
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(util.소수올림(CDec(dr(""))), "", "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = CStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.NullToStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.NullToStr(dr(""))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.NullToStr(dr(""))
                    ' The word-wrap cell type is applied only when the checkbox is ticked;
                    ' otherwise the cell keeps its existing type.
                    If ck줄바꿈인식.Checked Then
                        fpS.Cells(행, fp주유틸.pos("", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    End If
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = ""
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.F바코드체크(CStr(dr("")))
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.F바코드체크(util.NullToStr(dr("")))
                    ' xiValue3 picks the price source: 2 to 6 each have their own case, and 1 or
                    ' any other value falls to Case Else.
                    Select Case xiValue3
                        Case 2
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                        Case 3
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                        Case 4
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                        Case 5
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                        Case 6
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                        Case Else
                            fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    End Select
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICPR, "", -1, -1)
                    ' Reads a cell already filled above and multiplies it by 1.1, so a cell
                    ' holding 1000 gives 1100 before formatting with config.xxPICPR.
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(util.drVAL(fpS.Cells(행, fp주유틸.pos("", True, True)).Text, True) * 1.1), config.xxPICPR, "", -1, -1)
                    ' The text is trimmed before it is appended to the prefix, so no surrounding
                    ' spaces are carried over.
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = "" & fpS.Cells(행, fp주유틸.pos("", True, True)).Text.Trim()
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = "" & fpS.Cells(행, fp주유틸.pos("", True, True)).Text.Trim()
                    ' This field is formatted with config.xxPICEA rather than config.xxPICPR,
                    ' unlike the price fields above.
                    fpS.Cells(행, fp주유틸.pos("", True, True)).Text = util.TRA(CDec(dr("")), config.xxPICEA, "", -1, -1)
                    dr = Nothing
                Next
            End If
        Next
        ' qty변동 runs once, after every checked transaction has been copied.
        qty변동()
    End Sub

    Private Sub cb바코드1_가격_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb바코드1_가격.SelectedIndexChanged
        If xbStart = False Then Exit Sub
        ' The setting is stored as the one-based index, the same value xiValue3 takes on the next
        ' line.
        cfg("가격표준", cb바코드1_가격.SelectedIndex + 1)
        xiValue3 = cb바코드1_가격.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Escape closes the form; every other key is ignored.
    ''' </summary>
    Private Sub BARCODE_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub bt다시_Click(sender As Object, e As EventArgs) Handles bt다시.Click
        ' Empties the print queue without touching the transaction checks, so bt인쇄대기 can rebuild
        ' it.
        fpS.RowCount = 0
    End Sub

    Private Sub Tag양식_Click(sender As Object, e As EventArgs) Handles Tag양식.Click
        ' Opens the label template form through util.F독립폼관리.
        util.F독립폼관리(New frm양식변경(31), "", False, False)
    End Sub

End Class
