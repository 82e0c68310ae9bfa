Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

    '옵션창에서 체크해도 상관없을듯

    ''' <summary>
    ''' Exports every sheet of fp to an .xls file and opens it, returning False if cloning, saving
    ''' or the file check fails.
    ''' </summary>
    Public Function fpExcel() As Boolean
        Dim FILE_NAME As String
        Dim fpE As FarPoint.Win.Spread.FpSpread
        Dim Cnt1 As Integer, Cnt2 As Integer
        Dim fontStyle_Title As System.Drawing.Font
        Dim fontStyle_Contents As System.Drawing.Font
        Dim is성공 As Boolean
        Dim strTitle As String

        '제품명을 제거.... 선이안사라짐.....
        '특수 문자(★¤"‘ÆΦℓ▒&^ⓚ\△▲}ⓞµ®№º￥▤⇒∫∝▧■ ④㉿♪☎™≠åΘ⇔ⓐℬ™≠Ω∑』♣↗ⓟⓐ∽∏⊆▤ﻥﻊﻭΠﮢ)들이들어있을 경우 xls가 아닌 arf로 저장됨
        'fix안하면 엑셀로출력해도 인쇄프로그램 호출됨

        '마지막열의 열위치를 구한다
        Dim LastColumnIndex As Integer = fpS.ColumnCount - 1
        ' Scans from the right so the index is the last visible column, e.g. with 8 columns where
        ' 6 and 7 are hidden it ends at 5.
        For Cnt1 = (fpS.ColumnCount - 1) To 0 Step -1
            If fpS.Columns(Cnt1).Visible Then
                LastColumnIndex = Cnt1
                Exit For
            End If
        Next Cnt1

        fontStyle_Title = New System.Drawing.Font("굴림체", 14, FontStyle.Bold)
        fontStyle_Contents = New System.Drawing.Font("굴림체", 10, FontStyle.Bold)

        fpE = New FarPoint.Win.Spread.FpSpread

        ' The returned name gets ".xls" appended, so F엑셀파일명 is expected to return a path without
        ' an extension.
        FILE_NAME = F엑셀파일명() & ".xls"

        '--> 전체 시트를 포함 시킨다
        For Cnt1 = 0 To fp.Sheets.Count - 1
            '엑셀로 출력을 하면 '가 나와서
            For Cnt2 = 0 To spFIELD.GetUpperBound(0)
                ' The change is made on the displayed sheet before cloning, so the copy added to
                ' fpE carries the text cell type for these columns.
                If spFIELD(Cnt2, 1) = EcTypeEnum.String Then
                    fp.Sheets(Cnt1).Cells(0, Cnt2, fp.Sheets(Cnt1).RowCount - 1, Cnt2).CellType = TxtCell
                End If
            Next Cnt2

            '2004/02/06 추가
            Try
                ' On failure the error is reported, shown and the function returns False; sheets
                ' cloned so far stay only in the unsaved fpE.
                fpE.Sheets.Add(fpClone(fp.Sheets(Cnt1)))
            Catch ee As Exception
                F에러리포트("fpClone() " & ee.Message, , False)

                MsgBox("fpClone()" & ee.Message)
                fpExcel = False
                Exit Function
            End Try

            ' Removes the skin, protection and frozen columns from the copy only; the preview
            ' sheet keeps its own settings.
            fpE.Sheets(Cnt1).ActiveSkin = Nothing
            fpE.Sheets(Cnt1).Protect = False
            fpE.Sheets(Cnt1).FrozenColumnCount = 0
            fpE.Sheets(Cnt1).DefaultStyle.CellType = TxtCell

            If is엑셀헤더표시 Then
                ' Inserts 3 + H rows at the top, where H is the number of column-header rows: with
                ' H = 2 that is 5 rows, title in row 0, header texts in rows 2 and 3, rows 1 and 4
                ' left blank.
                fpE.Sheets(Cnt1).Rows.Add(0, 3 + fp.Sheets(Cnt1).ColumnHeader.RowCount)

                '전체 열병합
                fpE.Sheets(Cnt1).Cells(0, 0).ColumnSpan = fp.Sheets(Cnt1).ColumnCount

                fpE.Sheets(Cnt1).Cells(0, 0).Font = fontStyle_Title    '폰트
                fpE.Sheets(Cnt1).Rows(0).CellType = TxtCell
                '가운데정렬
                fpE.Sheets(Cnt1).Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                ' With several sheets the title is qhc followed by strSP and one piece per
                ' SubTitle element from this sheet's a복수쉬트Title entry; a single sheet uses the
                ' form caption instead.
                If fp.Sheets.Count > 1 Then
                    strTitle = qhc    '액션
                    If a복수쉬트Title.Count > 0 Then
                        For ix As Integer = 0 To SubTitle.Length - 1
                            strTitle += (strSP + a복수쉬트Title(Cnt1)(ix + 1))
                        Next
                    End If
                    fpE.Sheets(Cnt1).Cells(0, 0).Text = strTitle
                Else
                    fpE.Sheets(Cnt1).Cells(0, 0).Text = Me.Text
                End If

                ' Header row Cnt2 lands at row 2 + Cnt2, just below the blank row under the title.
                For Cnt2 = 0 To fp.Sheets(Cnt1).ColumnHeader.RowCount - 1
                    fpE.Sheets(Cnt1).Rows(2 + Cnt2).Font = fontStyle_Contents

                    For ix As Integer = 0 To fp.Sheets(Cnt1).ColumnCount - 1
                        '헤더 문자열을 포함시킨다
                        fpE.Sheets(Cnt1).Cells(2 + Cnt2, ix).CellType = TxtCell
                        fpE.Sheets(Cnt1).Cells(2 + Cnt2, ix).Text = fp.Sheets(Cnt1).ColumnHeader.Cells(Cnt2, ix).Text
                    Next ix
                Next Cnt2

                '해당열이 아닌 열 없앰(ID MAX) '자동로드되는 MAX,ID 제거

                If fp.Sheets(Cnt1).ColumnCount - 1 > LastColumnIndex Then
                    ' The cut uses LastColumnIndex, found once on fpS, and is done only in header
                    ' mode.
                    fpE.Sheets(Cnt1).Columns(LastColumnIndex + 1, fp.Sheets(Cnt1).ColumnCount - 1).Remove()
                End If
            End If
        Next

        '테이블 선유지
        Dim x As New FarPoint.Excel.ExcelWarningList
        Try


            ' Any setting other than the exact text "False", a missing one included, prints grid
            ' lines in the exported sheets.
            is성공 = Not (cfgRead("ExcelOption", "TbBorder", "") = "False")
            For Cnt1 = 0 To fpE.Sheets.Count - 1
                With fpE.Sheets(Cnt1)
                    .PrintInfo.ShowGrid = is성공
                    .PrintInfo.ShowRowHeaders = False
                    .PrintInfo.ShowColumnHeaders = False
                End With
            Next

            ' The save result is returned only through the IsExcelFile check and F엑셀실행 below; an
            ' exception returns False at once.
            is성공 = fpE.SaveExcel(FILE_NAME)
        Catch ee As Exception
            F에러리포트("fpE.SaveExcel() " & ee.Message, , False)
            MsgBox("fpE.SaveExcel()" & ee.Message)
            Return False
        End Try
        Try
        Catch ex As Exception

        End Try


        If fp.IsExcelFile(FILE_NAME) = False Then    '숫자로만 되어 있으면 에러 발생(IsExcelFile 메소드 버그)
            Return False
        End If
        ' The function's result is whatever F엑셀실행 returns for the saved file.
        Return F엑셀실행(FILE_NAME)

    End Function

#Region " 스프레드 조작 "

#Region " 정렬 고정컬럼 "

    ''' <summary>
    ''' Applies the spinner value to fpS as its frozen column count.
    ''' </summary>
    Private Sub evu고정컬럼(ByVal a1 As System.Object, ByVal a2 As System.EventArgs) Handles u고정컬럼.ValueChanged
        fpS.FrozenColumnCount = CInt(u고정컬럼.Value)
    End Sub

#End Region

#End Region

#Region " 인쇄 "

#Region " CellClick: 우측마우스클릭시 해당셀 활성화    한 행삭제 처리 "
    ''' <summary>
    ''' A click on a column header strips the totals rows before the sort runs, and ev정렬 later adds
    ''' one totals row back; a right click makes the clicked cell active and selected.
    ''' </summary>
    Private Sub ev셀클릭(ByVal s1 As System.Object, ByVal e1 As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        Dim ix As Integer
        Dim i As Integer
        Dim fpM As FarPoint.Win.Spread.FpSpread
        Dim fsM As FarPoint.Win.Spread.SheetView

        fpM = CType(fp, FarPoint.Win.Spread.FpSpread)
        With fpM
            ix = .ActiveSheetIndex

            If e1.ColumnHeader = True Then
                ' An empty al합계행 entry for this sheet means there is no stored totals row, so no
                ' rows are removed.
                If al합계행(ix).Count = 0 Then Exit Sub
                Dim s셀 As String
                Dim s행 As String
                With .Sheets(ix)
                    ' Walks bottom-up so removing a row never shifts a row that has not been
                    ' checked yet.
                    For i = .RowCount - 1 To 0 Step -1
                        s셀 = .Cells(i, 0).Text
                        ' Only rows whose first cell reads as 소계, 합계 or 평균: are removed; every
                        ' other row is skipped.
                        If drLEFT(s셀, 2) <> "소계" AndAlso s셀 <> "합계" AndAlso drLEFT(s셀, 3) <> "평균:" Then Continue For
                        ' For an average row, the row below is joined cell by cell; if that text
                        ' is blank both rows go, otherwise only the average row.
                        If drLEFT(s셀, 3) = "평균:" AndAlso i + 1 <= .RowCount - 1 Then
                            s행 = ""
                            For j As Integer = 0 To .ColumnCount - 1
                                s행 += .Cells(i + 1, j).Text
                            Next
                            If s행.Trim = "" Then
                                .Rows(i, i + 1).Remove()
                            Else
                                .Rows(i).Remove()
                            End If
                        Else
                            .Rows(i).Remove()
                        End If
                    Next
                End With
            End If

            If e1.Button = Windows.Forms.MouseButtons.Right Then
                fsM = CType(.Sheets(ix), FarPoint.Win.Spread.SheetView)
                With fsM
                    ' A sheet with no rows has no cell to activate, so the right click is ignored.
                    If .RowCount = 0 Then Exit Sub

                    .SetActiveCell(e1.Row, e1.Column)
                    .AddSelection(e1.Row, e1.Column, 1, 1) '금액칼럼 선택된 셀 추가
                End With
            End If
        End With

    End Sub
#End Region

#Region "ev정렬"
    ''' <summary>
    ''' Runs after a sort and appends one row at the bottom holding the stored totals texts, so the
    ''' totals stay last whatever the sort order.
    ''' </summary>
    Private Sub ev정렬(ByVal s1 As System.Object, ByVal e1 As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles fp.AutoSortedColumn
        Dim ix As Integer = fp.ActiveSheetIndex
        If al합계행(ix).Count = 0 Then Exit Sub
        With fp.Sheets(ix)
            .RowCount += 1
            Dim ii = .RowCount - 1

            ' Draws a top border across the new row to set it off from the sorted data.
            .Cells(ii, 0, ii, .ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            ' Item Cnt1 of the sheet's al합계행 list goes into column Cnt1, so the list maps column by
            ' column from column 0.
            For Cnt1 = 0 To al합계행(ix).Count - 1
                .Cells(.RowCount - 1, Cnt1).Text = al합계행(ix)(Cnt1)
            Next

        End With
    End Sub
#End Region

#Region " 정렬된 루트 기억 "
    ''' <summary>
    ''' Index of the sheet where the last match was found; the next search starts there.
    ''' </summary>
    Private n검색쉬트 As Integer
    ''' <summary>
    ''' One list per sheet, holding the cell texts that ev정렬 writes into the restored totals row.
    ''' </summary>
    Private al합계행() As ArrayList
    ''' <summary>
    ''' Set after a search finds nothing, so the next search restarts at sheet 0, row 0.
    ''' </summary>
    Private is검색처음부터 As Boolean
    Private Sub ev검색(ByVal s1 As System.Object, ByVal e1 As System.EventArgs) Handles bt검색.Click
        Dim startRow As Integer = -1
        Dim startColumn As Integer = -1
        ' Starting one row below the active row keeps the search from finding the current match
        ' again.
        Dim intTemp As Integer = fp.Sheets(n검색쉬트).ActiveRow.Index + 1
        If is검색처음부터 Then
            n검색쉬트 = 0
            intTemp = 0
        End If
        ' Past the last row the search moves on to the next sheet, and wraps to sheet 0 beyond the
        ' last sheet.
        If intTemp > fp.Sheets(n검색쉬트).RowCount - 1 Then
            intTemp = 0
            n검색쉬트 += 1
        End If

        If n검색쉬트 > fp.Sheets.Count - 1 Then
            n검색쉬트 = 0
            intTemp = 0
        End If
        For Cnt1 = n검색쉬트 To fp.Sheets.Count - 1
            With fp.Sheets(Cnt1)
                ' Searches from row intTemp, column 0 through the sheet's last cell; the match
                ' check below relies on startRow and startColumn having started at -1.
                fp.Search(Cnt1, tb검색.Text, False, True, False, True, intTemp, 0, .RowCount - 1, .ColumnCount - 1, startRow, startColumn)

                '찾았으면
                If startRow > -1 And startColumn > -1 Then
                    '찾은곳으로 간다
                    .RemoveSelection(0, 0, .RowCount, .ColumnCount)

                    .SetActiveCell(startRow, startColumn)
                    .AddSelection(startRow, startColumn, 1, 1)

                    '시트 액티브로  해준다. 스프레드에 포커스 준다. 
                    fp.ActiveSheetIndex = Cnt1
                    ' Scrolls so the found row sits at the top of the view, then remembers the
                    ' sheet for the next search.
                    fp.ShowRow(0, startRow, FarPoint.Win.Spread.VerticalPosition.Top)
                    is검색처음부터 = False
                    n검색쉬트 = Cnt1
                    fp.Focus()
                    Exit Sub
                End If
                ' Sheets after the first one searched are scanned from row 0.
                intTemp = 0
            End With
        Next

        ' When no sheet matches, the message is shown and the state is reset so the next search
        ' starts from the beginning.
        Call SIGN("더이상 검색되는 데이타가 없습니다", 2, , True, False, True)
        is검색처음부터 = True
        n검색쉬트 = 0
    End Sub

    Private Sub ev검색_keyup(ByVal s1 As System.Object, ByVal e1 As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Key value 13 is Enter, so pressing Enter in the box runs the same search as the button.
        If e1.KeyValue = Keys.Enter Then
            ev검색(s1, e1)
        End If
    End Sub

#End Region

#Region "ev폭변경"
    ''' <summary>
    ''' Keeps column widths in step after a drag, copies sheet 0's widths to every other sheet, then
    ''' checks the paper fit again.
    ''' </summary>
    Private Sub ev폭변경(ByVal s1 As System.Object, ByVal e1 As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        If isColumnWidthChanged회피 Then Exit Sub

        Dim Cnt1 As Integer
        ' Widths are read and written through the last column-header row's cells, which point to
        ' the same columns.
        Dim iRow As Integer = fpS.ColumnHeader.RowCount - 1
        Dim colIndex As Integer = CType(e1.ColumnList(0).index, Integer)
        Dim iix As Integer
        If spFIELD.GetUpperBound(0) > -1 Then
            If ctm폭동기.Checked Then
                '같은 필드명컬럼끼리
                If spFIELD.GetUpperBound(0) >= colIndex AndAlso spFIELD(colIndex, 1) <> "" Then
                    For Cnt1 = 0 To spFIELD.GetUpperBound(0)
                        If Cnt1 <> colIndex AndAlso spFIELD(colIndex, 1) = spFIELD(Cnt1, 1) Then
                            If Cnt1 <= fpS.ColumnCount - 1 Then
                                fpS.ColumnHeader.Cells(iRow, Cnt1).Column.Width = fpS.ColumnHeader.Cells(iRow, colIndex).Column.Width
                            End If
                        End If
                    Next
                ElseIf colIndex > spFIELD.GetUpperBound(0) Then
                    '명칭다른 추가 컬럼끼리  같은폭
                    For Cnt1 = spFIELD.GetUpperBound(0) + 1 To fpS.ColumnCount - 1
                        ' E.g. spFIELD has rows 0 to 4 and the grid has 8 columns: dragging column
                        ' 6 sets columns 5 and 7 to its width.
                        If Cnt1 <> colIndex AndAlso Cnt1 <= fpS.ColumnCount - 1 Then
                            fpS.ColumnHeader.Cells(iRow, Cnt1).Column.Width = fpS.ColumnHeader.Cells(iRow, colIndex).Column.Width
                        End If
                    Next
                End If
            End If
        End If
        ' This copy runs even with ctm폭동기 unchecked, so the other sheets always follow sheet 0
        ' column by column.
        For iix = 1 To fp.Sheets.Count - 1
            For Cnt1 = 0 To fp.Sheets(iix).ColumnCount - 1
                fp.Sheets(iix).Columns.Get(Cnt1).Width = fp.Sheets(0).Columns.Get(Cnt1).Width
            Next
        Next
        ev자동항목조정()
    End Sub

#End Region

#Region "ev자동줄연동"
    ''' <summary>
    ''' Spreads a changed row height to other rows when ctm폭동기 is checked, and copies row-header
    ''' heights from sheet 0 to the other sheets.
    ''' </summary>
    Private Sub ev자동줄연동(ByVal s1 As System.Object, ByVal e1 As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles fp.RowHeightChanged
        Dim Cnt1 As Integer
        Dim arrIndex As Integer = CType(e1.RowList(0).index, Integer)
        Dim iRowHeight As Integer
        Dim start행번호, end행번호, start행번호_을지, end행번호_을지, ix As Integer
        ' With a range set and rows present, only a change inside that range is spread; the ElseIf
        ' branch runs only when no range is given.
        If ctm폭동기.Checked And arr자동줄연동.Length > 0 And fpS.RowCount > 0 Then
            start행번호 = arr자동줄연동(0)
            end행번호 = arr자동줄연동(1)
            If start행번호 = -1 Then start행번호 = 0
            If end행번호 = -1 Then end행번호 = fpS.RowCount - 1
            ' E.g. range {2, -1} on 10 rows: resizing row 4 to 30 sets rows 2 to 9 to 30, while
            ' resizing row 1 changes nothing else.
            If arrIndex >= start행번호 And arrIndex <= end행번호 Then
                With fpS
                    iRowHeight = CInt(.Rows(arrIndex).Height)
                    For Cnt1 = start행번호 To end행번호
                        If Cnt1 <> arrIndex Then .Rows(Cnt1).Height = iRowHeight
                    Next
                    '------------------새로운 --------
                    If arr자동줄연동_을지.Length > 0 Then
                        start행번호_을지 = arr자동줄연동_을지(0)
                        end행번호_을지 = arr자동줄연동_을지(1)
                        For ix = 1 To fp.Sheets.Count - 1
                            '판매거래목록인경우 0번쉬트의 상세부분갯수만큼  rowheader를 확장
                            For Cnt1 = start행번호_을지 To end행번호_을지
                                ' Every row-header row in the 을지 range takes sheet 0's row-header
                                ' height at the start row of the main range.
                                fp.Sheets(ix).RowHeader.Rows(Cnt1).Height = fp.Sheets(0).RowHeader.Rows(start행번호).Height
                            Next
                        Next
                    Else
                        For ix = 1 To fp.Sheets.Count - 1
                            For Cnt1 = 0 To fp.Sheets(ix).RowCount - 1
                                If Cnt1 <= fp.Sheets(0).RowCount - 1 Then      '최종 합계부분 때문에 체크필요
                                    fp.Sheets(ix).RowHeader.Rows(Cnt1).Height = fp.Sheets(0).RowHeader.Rows(Cnt1).Height
                                End If
                            Next
                        Next

                    End If
                End With
            End If
        ElseIf ctm폭동기.Checked And fpS.RowCount > 0 And is견적서 = False And is계산서 = False Then
            ' With no range, and neither 견적서 nor 계산서 mode, every row of fpS takes the changed
            ' row's height.
            With fpS
                iRowHeight = CInt(.Rows(arrIndex).Height)
                For Cnt1 = 0 To .RowCount - 1
                    If Cnt1 <> arrIndex Then .Rows(Cnt1).Height = iRowHeight
                Next
            End With
            '가계부많은 행때문에
            For ix = 1 To fp.Sheets.Count - 1
                For Cnt1 = 0 To fp.Sheets(ix).RowCount - 1
                    If Cnt1 <= fp.Sheets(0).RowCount - 1 Then     '최종 합계부분 때문에 체크필요
                        ' The other sheets copy sheet 0's row 0 height, limited to rows that sheet
                        ' 0 also has.
                        fp.Sheets(ix).Rows(Cnt1).Height = fp.Sheets(0).Rows(0).Height
                    End If
                Next
            Next

        End If

    End Sub
#End Region

#Region "ev자동항목조정()"
    ''' <summary>
    ''' Marks red the columns of sheet 0 that would run past the printer's paper width, and shows
    ''' lb폭초과 when it does.
    ''' </summary>
    Private Sub ev자동항목조정()
        Dim Cnt2, Cnt1, iWid As Integer
        Dim intLastColumn As Integer = -1
        Dim lod As New ListDoc(fp, Fp결재, Fp공급자)
        Dim s프린터 As String
        Dim iPaperW As Integer

        If is미니프린터 Then
            s프린터 = cfgRead("미니프린터", "", "").TrimEnd
        Else
            s프린터 = cfgRead("사진출력프린터", "", "").TrimEnd
        End If

        ' The configured printer is used only when F프린터체크 accepts the name; otherwise ListDoc
        ' keeps its default printer.
        If F프린터체크(s프린터) Then
            lod.PrinterSettings.PrinterName = s프린터
        End If

        Try
            ' In landscape the paper's height is the printable width.
            If ctm가로인쇄.Checked Then
                iPaperW = lod.DefaultPageSettings.PaperSize.Height
            Else
                iPaperW = lod.DefaultPageSettings.PaperSize.Width
            End If

        Catch ee As Exception
        End Try
        Dim iHeader As Integer

        ' Row-header columns count toward the width only when row numbers are printed.
        If ctm행번호.Checked Then
            For Cnt2 = 0 To fp.Sheets(0).RowHeaderColumnCount - 1
                iHeader += fp.Sheets(0).RowHeader.Columns(Cnt2).Width
            Next
        End If

        For Cnt1 = 0 To fp.Sheets(0).ColumnCount - 1
            If fp.Sheets(0).Columns(Cnt1).Visible Then
                iWid += fp.Sheets(0).Columns(Cnt1).Width
            End If
            ' Keeps the first column where the running width plus header plus 3 passes the paper:
            ' header 40, widths 300, 300, 200 on paper 827 give 343, 643, then 843, so column 2 is
            ' the first marked.
            If intLastColumn = -1 And iWid + iHeader + 3 > iPaperW Then
                intLastColumn = Cnt1
            End If
        Next

        ' Everything is reset to black first so marks from an earlier check are cleared.
        fp.Sheets(0).Columns(0, fp.Sheets(0).ColumnCount - 1).ForeColor = Color.Black
        fp.Sheets(0).ColumnHeader.Columns(0, fp.Sheets(0).ColumnCount - 1).ForeColor = Color.Black

        lb폭초과.Visible = False
        ' A value of 0 is never marked, so an overflow at the very first column shows no warning.
        If Not is그대로찍기모드 And ctm자동항목조정.Checked And intLastColumn > 0 Then
            fp.Sheets(0).Columns(intLastColumn, fp.Sheets(0).ColumnCount - 1).ForeColor = Color.Red
            fp.Sheets(0).ColumnHeader.Columns(intLastColumn, fp.Sheets(0).ColumnCount - 1).ForeColor = Color.Red
            lb폭초과.Visible = True
        End If

        lod.Dispose()
    End Sub
#End Region

#Region "새로운상세입력창"
    ''' <summary>
    ''' Opens GitaSuper(0) through F독립폼관리 when the print-settings menu item is clicked.
    ''' </summary>
    Private Sub ev상세입력창(ByVal s As Object, ByVal e As System.EventArgs) Handles ctm인쇄환경.Click
        F독립폼관리(New GitaSuper(0), "", False, False)
    End Sub
#End Region

#End Region


End Class
