Imports System.Drawing.Printing


Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits a barcode label layout grid and runs a test print from it. Clicking a cell in Fp바코드2
    ''' copies that cell's item, tag text, font, alignment, spans and note style into the editing
    ''' controls. The column-count and row-count combos hide grid columns and rows beyond the chosen
    ''' count. The isLoad flag gates the change handlers, so values filled in by code are not
    ''' written back to the grid. The test button hands the grid, sheets and margin fields to a
    ''' ListBarCode2 and either prints it at once or shows it in frmPREVIEW, while spreadsheet rows
    ''' are read through Fp외부 into fpS.
    ''' </summary>
    Dim isLoad As Boolean
    Dim sheetSkin As FarPoint.Win.Spread.SheetSkin
    ''' <summary>
    ''' Passed unchanged to the print document when the test print is built.
    ''' </summary>
    Dim p라벨순번 As Integer

    Private Sub bt바코드2_폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드2_폰트.Click

        Dim i As Integer
        Dim j As Integer

        With Fp바코드2.Sheets(0)

            ' The active cell is captured before the dialog because the common-font loop reuses j
            ' and i as counters; only the single-cell branch reads these captured values.
            j = .ActiveRowIndex
            i = .ActiveColumnIndex

            If FontDlg.ShowDialog <> DialogResult.Cancel Then
                ' With the common-font box checked, every cell gets the font, hidden rows and
                ' columns included.
                If ck공통폰트사용.Checked Then
                    For j = 0 To .RowCount - 1
                        For i = 0 To .ColumnCount - 1
                            .Cells(j, i).Font = FontDlg.Font
                        Next
                    Next
                Else
                    .Cells(j, i).Font = FontDlg.Font
                End If
            End If

        End With

    End Sub

    Private Sub cb바코드2_가로갯수_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_가로갯수.SelectedIndexChanged

        ' Skipped while isLoad is False, so a selection set by code does not resize the grid.
        If Not isLoad Then Exit Sub
        ' The column count is kept equal to the number of combo choices, so every offered count
        ' has columns to show or hide.
        If Fp바코드2.Sheets(0).Columns.Count <> cb바코드2_가로갯수.Items.Count Then
            Fp바코드2.Sheets(0).Columns.Count = cb바코드2_가로갯수.Items.Count
        End If

        With Fp바코드2.Sheets(0)

            ' All columns are shown first, then those from the chosen count upward are hidden;
            ' with 10 items and "4" selected, columns 0 to 3 stay visible and 4 to 9 are hidden.
            .Columns(0, cb바코드2_가로갯수.Items.Count - 1).Visible = True
            For i As Integer = CInt(cb바코드2_가로갯수.Text) To cb바코드2_가로갯수.Items.Count - 1

                .Columns(i).Visible = False
            Next
        End With
    End Sub

    Private Sub cb바코드2_세로갯수_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_세로갯수.SelectedIndexChanged

        If Not isLoad Then Exit Sub

        With Fp바코드2.Sheets(0)

            ' The sheet's row count is not adjusted here, unlike the column handler.
            .Rows(0, cb바코드2_세로갯수.Items.Count - 1).Visible = True
            For i As Integer = CInt(cb바코드2_세로갯수.Text) To cb바코드2_세로갯수.Items.Count - 1

                .Rows(i).Visible = False
            Next
        End With
    End Sub

    Private Sub Fp바코드2_Sheet2_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp바코드2.CellClick

        Call lb바코드2_TEXT(e.Row, e.Column)

    End Sub

    ''' <summary>
    ''' Loads one cell's settings into the editing controls; the parameters are untyped, so they
    ''' arrive as Object.
    ''' </summary>
    Private Sub lb바코드2_TEXT(ByVal row, ByVal column)

        Dim s As String
        With Fp바코드2.Sheets(0)

            s = .Cells(row, column).Text
            ' isLoad is held False while the controls are filled, so their change handlers do not
            ' write back to the grid.
            isLoad = False

            tb바코드2_라벨.Text = ""

            ' For tagged cells, the text after the tag goes to the label box and the combo
            ' receives only the tag itself.
            If util.drLEFT(s, 7) = "[IMAGE]" Or util.drLEFT(s, 7) = "[INLINE" Then
                tb바코드2_라벨.Text = util.SUBS(s, 8, 10000000)
                s = util.drLEFT(s, 7)
            End If

            cb바코드2_항목.Text = s
            FontDlg.Font = .Cells(row, column).Font

            ' The combo index is the enum value minus one, so enum value 1 selects the first
            ' entry.
            cb바코드2_수평정렬.SelectedIndex = CType(.Cells(row, column).HorizontalAlignment, Integer) - 1
            cb바코드2_수직정렬.SelectedIndex = CType(.Cells(row, column).VerticalAlignment, Integer) - 1

            ' A span of 1 selects index 0 and a span of 2 selects index 1.
            cb바코드2_가로확장.SelectedIndex = .Cells(row, column).ColumnSpan - 1
            cb바코드2_세로확장.SelectedIndex = .Cells(row, column).RowSpan - 1
            ' The auto-font box is checked only when the cell's NoteStyle equals 2.
            ck자동폰트.Checked = util.BooIF(.Cells(row, column).NoteStyle = CType(2, FarPoint.Win.Spread.NoteStyle), True, False)

            ' Re-enables the change handlers once every control holds the cell's values.
            isLoad = True
        End With

    End Sub

    Private Sub tb바코드2_라벨_TEXTCHANGED(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb바코드2_라벨.TextChanged
        If Not isLoad Then Exit Sub

        Call cb바코드2_항목_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub bt바코드2_테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드2_테스트.Click

        MsgBox("미리보기에서 확인하세요", MsgBoxStyle.Information, "테스트")

        ' Clears the margin sheet from row 1 and column 1 onward, including formatting, before the
        ' print run.
        Call Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)

        With Fp전체여백S.PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False

            .ShowBorder = True
        End With

        ' The stored skin is applied to the grid before printing.
        Fp바코드2.Sheets(0).ActiveSkin = sheetSkin

        With Fp바코드2.Sheets(0).PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False

            .ShowBorder = True
            ' Opacity is set to 0 for the printed grid.
            .Opacity = 0

        End With

        ' The page range 1 to 99999 lets the print cover every page; the total starts at 1.
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1

        Dim pd As New ListBarCode2

        pd.f = f

        pd.is테스트 = True

        pd.FpS = FpS2
        pd.Fp전체여백 = Fp전체여백
        pd.Fp바코드 = Fp바코드2

        ' The margin texts are converted with util.drVAL before being passed on.
        pd.p바코드좌우여백 = util.drVAL(tb바코드2좌우여백.Text, True)
        pd.p바코드상하여백 = util.drVAL(tb바코드2상하여백.Text, True)

        ' The counts are passed as the combo text.
        pd.p가로갯수 = cb바코드2_가로갯수.Text
        pd.p세로갯수 = cb바코드2_세로갯수.Text

        pd.p라벨순번 = p라벨순번

        ' The printer name is read from the 바코드체크 setting and applied only when util.F프린터체크
        ' accepts it; otherwise the document keeps its default printer settings.
        Dim sPrinter = util.cfgRead("바코드체크", "", "").TrimEnd
        Dim preView As New frmPREVIEW

        If util.F프린터체크(sPrinter) = True Then
            pd.PrinterSettings.PrinterName = sPrinter
        End If

        preView.PD = pd

        preView.isLandScape = False
        preView.autoCenter = False
        preView.is중간범위인쇄 = True

        ' Immediate print calls Print on the document directly and never opens the preview window.
        If ck즉시인쇄.Checked Then
            preView.PD.Print()
        Else
            preView.ShowDialog()
        End If
        preView.Dispose()

    End Sub

    Private Sub bt이미지_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이미지.Click

        Dim dialog As New OpenFileDialog
        ' Only .bmp files are offered.
        dialog.Filter = "이미지bmp파일(*.bmp)|*.bmp"

        If dialog.ShowDialog() = DialogResult.OK Then

            ' Setting the tag and then the path fires the label box's TextChanged handler, which
            ' writes to the grid when isLoad is True.
            cb바코드2_항목.Text = "[IMAGE]"
            tb바코드2_라벨.Text = dialog.FileName

        End If

    End Sub

    Private Sub bt강제프린터_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt강제프린터.Click

        Dim dialog As New PrintDialog
        dialog.Document = New PrintDocument

        Dim sPrinter As String

        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            sPrinter = dialog.PrinterSettings.PrinterName

        Else
            ' Cancelling the dialog stores an empty printer name for the current form.
            sPrinter = ""
        End If

        ' The printer is saved per form under ROW바코드 plus the form index, and the label shows the
        ' value read back.
        util.cfg("ROW바코드" & cb바코드2_양식.SelectedIndex, sPrinter)

        lb강제프린터.Text = util.cfgRead("ROW바코드" & cb바코드2_양식.SelectedIndex, "", "")

    End Sub

    Private Sub bt액셀불러오기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt액셀불러오기.Click

        Dim dialog As New OpenFileDialog
        Dim arry As ArrayList
        Dim arry2 As ArrayList
        Dim fileName As String
        Dim i, j, k As Integer

        dialog.InitialDirectory = "c:\"
        dialog.Filter = "exel파일(*.xls)|*.xls"
        dialog.Multiselect = False

        If dialog.ShowDialog() = DialogResult.OK Then

            fileName = dialog.FileName

            Try

                If Fp외부.IsExcelFile(fileName) = True Then

                    Fp외부.Sheets(0).RowCount = 0
                    ' Text cell type is set before opening, so imported cells are handled as text.
                    Fp외부.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell

                    Fp외부.OpenExcel(fileName, 0)

                    ' Only the first sheet of the workbook is kept.
                    For i = Fp외부.Sheets.Count - 1 To 1 Step -1
                        Fp외부.Sheets.RemoveAt(i)
                    Next

                    With Fp외부.Sheets(0)
                        ' Scans from row 1 and cuts the row count at the first row whose first two
                        ' cells are both blank.
                        For i = 1 To .RowCount - 1

                            If .Cells(i, 0).Text.Trim = "" And .Cells(i, 1).Text.Trim = "" Then
                                .RowCount = i
                                Exit For
                            End If

                        Next
                    End With
                Else
                    MsgBox("xls파일이 아닙니다")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "에러")
                Exit Sub
            End Try

            arry = New System.Collections.ArrayList
            arry2 = New System.Collections.ArrayList
            ' fpS is emptied, so each import replaces earlier rows.
            fpS.RowCount = 0

            With Fp외부.Sheets(0)

                ' Row 0 is skipped as the header row.
                For i = 1 To .RowCount - 1
                    fpS.RowCount += 1

                    ' Spreadsheet column j−2 fills fpS column j, so fpS columns 0 and 1 are not
                    ' filled from the file.
                    For j = 2 To fpS.ColumnCount - 1
                        fpS.Cells(fpS.RowCount - 1, j).Text = .Cells(i, j - 2).Text.Trim
                    Next

                    ' A row is ticked for output when its 출력대상 value is greater than zero, for
                    ' example 3 ticks it and 0 leaves it unticked.
                    If util.drVAL(fpS.Cells(fpS.RowCount - 1, f.pos("출력대상", True, True)).Text, True) > 0 Then
                        fpS.Cells(fpS.RowCount - 1, f.pos("출력", True, True)).Value = True

                    End If

                Next
            End With

        End If

    End Sub

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click

        Dim frm = New frm양식변경(55)

        ' The dialog is only shown after the user confirms switching output to the current tab.
        If MsgBox("현재 탭을 출력하도록 변경합니다", MsgBoxStyle.YesNo, "경고") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Call F그리드정의()

        End If
        frm.Dispose()

    End Sub

    Private Sub bt바코드2_취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드2_취소.Click

        ' Switches to the first tab; the grid edits are left as they are.
        TabControl1.SelectedIndex = 0

    End Sub

    Private Sub tb개별검색_keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb개별검색.KeyUp

        If e.KeyCode = Keys.Enter Then

            ' Enter in the search box runs the same handler as the search button.
            Call bt개별검색_Click(sender, e)

        End If
    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp

        If e.KeyCode = Keys.Enter Then

            Dim c As Integer = fpS.ActiveColumnIndex

            ' Enter in the 선택번호 column writes util.F바코드체크 of that cell into the 조회번호 column of the
            ' same row.
            If c = f.pos("선택번호", True, True) Then

                fpS.Cells(fpS.ActiveRowIndex, f.pos("조회번호", True, True)).Text = util.F바코드체크(fpS.Cells(fpS.ActiveRowIndex, f.pos("선택번호", True, True)).Text)

            End If

        End If

    End Sub

End Class
