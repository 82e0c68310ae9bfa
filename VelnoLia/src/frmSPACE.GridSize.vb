Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' Column 0 acts as a left margin shared by all five tax grids, so resizing it here copies the
    ''' width to the other four. Columns 2 and 3 are kept equal, and column 1 is held at twice their
    ''' width. For example, dragging column 3 to 40 sets column 2 to 40 and column 1 to 80. Only the
    ''' first entry of ColumnList is read.
    ''' </summary>
    Private Sub Fp세금_작성일_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp세금_작성일.ColumnWidthChanged

        Dim i, ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp세금_작성일.Sheets(0).Columns(0).Width)
            Fp세금_책번호.Sheets(0).Columns(0).Width = w
            Fp세금_상호.Sheets(0).Columns(0).Width = w
            Fp세금_품목.Sheets(0).Columns(0).Width = w
            Fp세금_합계금액.Sheets(0).Columns(0).Width = w
        End If

        If ncol >= 2 And ncol <= 3 Then
            w = CInt(Fp세금_작성일.Sheets(0).Columns(ncol).Width)
            With Fp세금_작성일.Sheets(0)
                For i = 2 To 3
                    If i <> ncol Then .Columns(i).Width = w
                Next
                ' Column 1 is set after the loop, so it always follows the final shared width.
                .Columns(1).Width = w * 2
            End With
        End If

    End Sub
    ''' <summary>
    ''' Rows 1 to 4 of Fp세금_품목 share one height, and row 0 is excluded by the guard. Any changed row
    ''' from 1 upward, even one past 4, pushes its height onto rows 1 to 4. For example, resizing
    ''' row 2 to 30 sets rows 1, 3 and 4 to 30.
    ''' </summary>
    Private Sub Fp세금_품목_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp세금_품목.RowHeightChanged

        Dim i, nrow, h As Integer

        nrow = CInt(b.RowList(0))

        If nrow < 1 Then Return
        With Fp세금_품목.Sheets(0)
            h = CInt(.Rows(nrow).Height)
            For i = 1 To 4
                If i <> nrow Then .Rows(i).Height = h
            Next
        End With

    End Sub
    ''' <summary>
    ''' Column 0 spreads to the other tax grids the same way as in Fp세금_작성일_ColumnWidthChanged. Here columns 1 and 2 form
    ''' the equal pair, with no doubled column.
    ''' </summary>
    Private Sub Fp세금_품목_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp세금_품목.ColumnWidthChanged

        Dim i, ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp세금_품목.Sheets(0).Columns(0).Width)
            Fp세금_책번호.Sheets(0).Columns(0).Width = w
            Fp세금_상호.Sheets(0).Columns(0).Width = w
            Fp세금_작성일.Sheets(0).Columns(0).Width = w
            Fp세금_합계금액.Sheets(0).Columns(0).Width = w
        End If

        If ncol >= 1 And ncol <= 2 Then
            w = CInt(Fp세금_품목.Sheets(0).Columns(ncol).Width)
            With Fp세금_품목.Sheets(0)
                For i = 1 To 2
                    If i <> ncol Then .Columns(i).Width = w
                Next
            End With
        End If

    End Sub
    ''' <summary>
    ''' Only row 2 of Fp세금_합계금액 reaches up하단조정, and other rows are ignored. CDec turns the Single
    ''' height into the Decimal that NumericUpDown.Value takes.
    ''' </summary>
    Private Sub Fp세금_합계금액_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp세금_합계금액.RowHeightChanged

        Dim nrow As Integer

        nrow = CInt(b.RowList(0))

        If nrow = 2 Then
            is그리드설정중 = True
            up하단조정.Value = Math.Max(up하단조정.Minimum, Math.Min(up하단조정.Maximum, CDec(Fp세금_합계금액.Sheets(0).Rows(2).Height)))
            is그리드설정중 = False
            Return
        End If

    End Sub
    ''' <summary>
    ''' Columns 2 to 5 are kept equal. For example, resizing column 4 to 25 sets columns 2, 3 and 5
    ''' to 25. Column 0 spreads to the four other tax grids and is also written into up왼쪽여백.
    ''' </summary>
    Private Sub Fp세금_합계금액_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp세금_합계금액.ColumnWidthChanged

        Dim i, ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp세금_합계금액.Sheets(0).Columns(0).Width)
            Fp세금_책번호.Sheets(0).Columns(0).Width = w
            Fp세금_상호.Sheets(0).Columns(0).Width = w
            Fp세금_작성일.Sheets(0).Columns(0).Width = w
            Fp세금_품목.Sheets(0).Columns(0).Width = w
        End If

        If ncol >= 2 And ncol <= 5 Then
            With Fp세금_합계금액.Sheets(0)
                w = CInt(.Columns(ncol).Width)
                For i = 2 To 5
                    If i <> ncol Then .Columns(i).Width = w
                Next
            End With
        End If

        ' This check runs after the spreading step, so the other grids already hold the new width
        ' when up왼쪽여백 is updated.
        If ncol = 0 Then
            is그리드설정중 = True
            up왼쪽여백.Value = Math.Max(up왼쪽여백.Minimum, Math.Min(up왼쪽여백.Maximum, CDec(Fp세금_합계금액.Sheets(0).Columns(0).Width)))
            is그리드설정중 = False
            Return
        End If

    End Sub
    ''' <summary>
    ''' Rows 2 to 5 of Fp거래_상호 are kept at one height, just as in the tax grids. Row 0 works as the
    ''' top margin and is mirrored into up윗여백.
    ''' </summary>
    Private Sub Fp거래_상호_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp거래_상호.RowHeightChanged

        Dim i, nrow, h As Integer

        nrow = CInt(b.RowList(0))

        If nrow >= 2 And nrow <= 5 Then
            With Fp거래_상호.Sheets(0)
                h = CInt(.Rows(nrow).Height)
                For i = 2 To 5
                    If i <> nrow Then .Rows(i).Height = h
                Next
            End With
        End If

        If nrow = 0 Then
            is그리드설정중 = True
            ' NumericUpDown throws when a value falls outside Minimum..Maximum. The catch then
            ' pins the control to Maximum and shrinks row 0 back to that height, so the two still
            ' agree. For example, with Maximum 50 and row 0 dragged to 70, both end at 50. The
            ' catch takes any exception.
            Try
                up윗여백.Value = CDec(Fp거래_상호.Sheets(0).Rows(0).Height)
            Catch ex As Exception
                up윗여백.Value = up윗여백.Maximum
                Fp거래_상호.Sheets(0).Rows(0).Height = CSng(up윗여백.Maximum)
            End Try
            is그리드설정중 = False
        End If

    End Sub
    ''' <summary>
    ''' Column 0 width is shared by the three transaction grids and mirrored into up왼쪽여백. Resizing
    ''' any other column has no effect.
    ''' </summary>
    Private Sub Fp거래_상호_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp거래_상호.ColumnWidthChanged

        Dim ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp거래_상호.Sheets(0).Columns(0).Width)
            Fp거래_품목.Sheets(0).Columns(0).Width = w
            Fp거래_품목48.Sheets(0).Columns(0).Width = w
        End If

        If ncol = 0 Then
            is그리드설정중 = True
            Try
                up왼쪽여백.Value = CDec(Fp거래_상호.Sheets(0).Columns(0).Width)
            Catch ex As Exception
                up왼쪽여백.Value = up왼쪽여백.Maximum
                Fp거래_상호.Sheets(0).Columns(0).Width = CSng(up왼쪽여백.Maximum)
                Fp거래_품목.Sheets(0).Columns(0).Width = CSng(up왼쪽여백.Maximum)
                Fp거래_품목48.Sheets(0).Columns(0).Width = CSng(up왼쪽여백.Maximum)
            End Try
            is그리드설정중 = False
            Return
        End If

    End Sub
    ''' <summary>
    ''' Only row 18 of Fp거래_품목 feeds up하단조정.
    ''' </summary>
    Private Sub Fp거래_품목_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp거래_품목.RowHeightChanged

        Dim nrow As Integer

        nrow = CInt(b.RowList(0))

        If nrow = 18 Then
            is그리드설정중 = True
            up하단조정.Value = Math.Max(up하단조정.Minimum, Math.Min(up하단조정.Maximum, CDec(Fp거래_품목.Sheets(0).Rows(18).Height)))
            is그리드설정중 = False
            Return
        End If

    End Sub
    ''' <summary>
    ''' Column 0 is copied to Fp거래_상호 and Fp거래_품목48, but unlike Fp거래_상호_ColumnWidthChanged this does not update up왼쪽여백.
    ''' </summary>
    Private Sub Fp거래_품목_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp거래_품목.ColumnWidthChanged

        Dim ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp거래_품목.Sheets(0).Columns(0).Width)
            Fp거래_상호.Sheets(0).Columns(0).Width = w
            Fp거래_품목48.Sheets(0).Columns(0).Width = w
        End If

    End Sub
    Private Sub Fp거래_품목48_RowHeightChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp거래_품목48.RowHeightChanged

        Dim nrow As Integer

        nrow = CInt(b.RowList(0))

    End Sub
    ''' <summary>
    ''' This mirrors Fp거래_품목_ColumnWidthChanged, starting from the 48-line item grid.
    ''' </summary>
    Private Sub Fp거래_품목48_ColumnWidthChanged(ByVal a As Object, ByVal b As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp거래_품목48.ColumnWidthChanged

        Dim ncol, w As Integer

        ncol = CInt(b.ColumnList(0))

        If ncol = 0 Then
            w = CInt(Fp거래_품목48.Sheets(0).Columns(0).Width)
            Fp거래_상호.Sheets(0).Columns(0).Width = w
            Fp거래_품목.Sheets(0).Columns(0).Width = w
        End If

    End Sub
    ''' <summary>
    ''' Each case prepares its grids, sets config to pages 1 to 99999 with TotalPage 1, and fills a
    ''' printer object. That object gets is테스트 True, the grid references, the matching lists and the
    ''' three margins. It then opens frmPREVIEW. ShowDialog is modal, so the trailing F거래테스트샘플표시, F세금라벨셀표시 or
    ''' qru runs only after the preview is closed.
    ''' </summary>
    Private Sub bt테스트인쇄_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt테스트인쇄.Click
        Select Case TabControl1.SelectedIndex
            Case 0
                With Fp거래_상호.Sheets(0)
                    ' ClearRange runs over the whole sheet with True as its last argument. The
                    ' Cells range takes inclusive corner indexes, hence the -1, and turns every
                    ' cell's background transparent.
                    .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                    .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).BackColor = Color.Transparent
                End With
                With Fp거래_품목.Sheets(0)
                    .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                    .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).BackColor = Color.Transparent
                End With
                With Fp거래_품목48.Sheets(0)
                    .ClearRange(0, 0, .RowCount, .ColumnCount, True)
                    .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).BackColor = Color.Transparent
                End With
                ' All three transaction grids get identical print settings, so the header and both
                ' item layouts print alike.
                With Fp거래_상호.Sheets(0).PrintInfo
                    .Opacity = 0
                    .ShowColumnHeaders = False
                    .ShowGrid = ck격자선.Checked
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                    .ShowBorder = False
                End With
                With Fp거래_품목.Sheets(0).PrintInfo
                    .Opacity = 0
                    .ShowColumnHeaders = False
                    .ShowGrid = ck격자선.Checked
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                    .ShowBorder = False
                End With
                With Fp거래_품목48.Sheets(0).PrintInfo
                    .Opacity = 0
                    .ShowColumnHeaders = False
                    .ShowGrid = ck격자선.Checked
                    .ShowRowHeaders = False
                    .Preview = True
                    .UseMax = False
                    .ShowBorder = False
                End With

                ' F거래테스트인쇄준비 is called after the grids are cleared and before the page range and printer
                ' object are set up.
                F거래테스트인쇄준비()
                config.PageStart = 1
                config.PageEnd = 99999
                config.TotalPage = 1
                Dim ld1 As New ListSpaceGPR
                ld1.is테스트 = True
                ld1.FpS = FpSh
                ld1.Fp거래_상호 = Fp거래_상호
                ld1.al거래_상호 = al거래_상호
                ld1.라인48 = ck48라인.Checked
                ' The item grid and its list always come from the same pair, so the grid layout
                ' and its data stay matched.
                If ck48라인.Checked Then
                    ld1.Fp거래_품목 = Fp거래_품목48
                    ld1.al거래_품목 = al거래_품목48
                Else
                    ld1.Fp거래_품목 = Fp거래_품목
                    ld1.al거래_품목 = al거래_품목
                End If
                ld1.nOutMargV = nOutMargV
                ld1.nOutMargH = nOutMargH
                ld1.nOutMargB = nOutMargB
                Dim Fpv1 As New frmPREVIEW
                Fpv1.PD = ld1
                Fpv1.isLandScape = False
                Fpv1.autoCenter = False
                Fpv1.nOutMargV = nOutMargV
                Fpv1.nOutMargH = nOutMargH
                Fpv1.nOutMargB = nOutMargB
                Fpv1.ShowDialog()
                Fpv1.Dispose()

                F거래테스트샘플표시()
            ' This case calls F세금테스트인쇄준비 and then F세금테스트샘플표시 before printing. It is the only case that forwards
            ' is매입.
            Case 1
                F세금테스트인쇄준비()
                F세금테스트샘플표시()
                config.PageStart = 1
                config.PageEnd = 99999
                config.TotalPage = 1
                Dim ld4 As New ListSpaceSPR
                ld4.is테스트 = True
                ld4.FpS = FpSh
                ld4.Fp세금_책번호 = Fp세금_책번호
                ld4.Fp세금_상호 = Fp세금_상호
                ld4.Fp세금_작성일 = Fp세금_작성일
                ld4.Fp세금_품목 = Fp세금_품목
                ld4.Fp세금_합계금액 = Fp세금_합계금액
                ld4.al세금_책번호 = al세금_책번호
                ld4.al세금_상호 = al세금_상호
                ld4.al세금_작성일 = al세금_작성일
                ld4.al세금_품목 = al세금_품목
                ld4.al세금_합계금액 = al세금_합계금액
                ld4.nOutMargV = nOutMargV
                ld4.nOutMargH = nOutMargH
                ld4.nOutMargB = nOutMargB
                ld4.is매입 = is매입
                Dim Fpv5 As New frmPREVIEW
                Fpv5.PD = ld4
                Fpv5.isLandScape = False
                Fpv5.autoCenter = False
                Fpv5.nOutMargV = nOutMargV
                Fpv5.nOutMargH = nOutMargH
                Fpv5.nOutMargB = nOutMargB
                Fpv5.ShowDialog()
                Fpv5.Dispose()

                F세금라벨셀표시()
            ' F회계테스트인쇄준비 is called with True. This case prints only Fp회계전표 with al회계전표.
            Case 2
                F회계테스트인쇄준비(True)
                config.PageStart = 1
                config.PageEnd = 99999
                config.TotalPage = 1
                Dim ld7 As New ListSpace회계
                ld7.is테스트 = True
                ld7.FpS = FpSh
                ld7.Fp회계전표 = Fp회계전표
                ld7.al회계전표 = al회계전표
                ld7.nOutMargV = nOutMargV
                ld7.nOutMargH = nOutMargH
                ld7.nOutMargB = nOutMargB
                Dim Fpv7 As New frmPREVIEW
                Fpv7.PD = ld7
                Fpv7.isLandScape = False
                Fpv7.autoCenter = False
                Fpv7.nOutMargV = nOutMargV
                Fpv7.nOutMargH = nOutMargH
                Fpv7.nOutMargB = nOutMargB
                Fpv7.ShowDialog()
                Fpv7.Dispose()

                qru()
        End Select
    End Sub

End Class
