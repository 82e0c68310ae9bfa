Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' is검색실패 is set to True after a search finds nothing, so the next search restarts from row 0.
    ''' is로드완료 must be True before a change of sort choice re-sorts the grid.
    ''' </summary>
    Private is검색실패 As Boolean

    ''' <summary>
    ''' Copies one data row into row nRow of fpS, looking up each column by its header through fpu주문,
    ''' so the column order on the sheet can change freely.
    ''' </summary>
    Private Sub F행쓰기(ByVal drv As DataRowView, ByVal nRow As Integer)
        With fpS
            .Cells(nRow, fpu주문.pos("index")).Text = NullToStr(drv("seq"))
            .Cells(nRow, fpu주문.pos("일자")).Text = NullToStr(drv("appdate"))
            .Cells(nRow, fpu주문.pos("업체")).Text = NullToStr(drv("appcode"))
            .Cells(nRow, fpu주문.pos("거래처")).Text = NullToStr(drv("extcode"))
            .Cells(nRow, fpu주문.pos("품목코드")).Text = NullToStr(drv("ipgocode"))
            .Cells(nRow, fpu주문.pos("품명")).Text = NullToStr(drv("ipgoname"))
            .Cells(nRow, fpu주문.pos("약국코드")).Text = NullToStr(drv("drugcode"))
            .Cells(nRow, fpu주문.pos("약국명")).Text = NullToStr(drv("drugname"))
            .Cells(nRow, fpu주문.pos("현재고")).Text = TRG(NullToNum(drv("amount")), config.xxPICEA)
            .Cells(nRow, fpu주문.pos("적정재고")).Text = TRG(NullToNum(drv("MAXAMOUNT")), config.xxPICEA)
            .Cells(nRow, fpu주문.pos("추가재고")).Text = TRG(NullToNum(drv("reqamount")), config.xxPICEA)
            ' Both 추가재고 and 요청수량 are filled from reqamount, formatted once with config.xxPICEA and
            ' once with config.xxPICPR.
            .Cells(nRow, fpu주문.pos("요청수량")).Text = TRG(NullToNum(drv("reqamount")), config.xxPICPR)
            .Cells(nRow, fpu주문.pos("주문구분")).Text = NullToStr(drv("CLASSNAME"))
            .Cells(nRow, fpu주문.pos("재고구분")).Text = NullToStr(drv("state"))
            .Cells(nRow, fpu주문.pos(config.SaName("품목"))).Text = NullToStr(drv("sagubn_name"))
            .Cells(nRow, fpu주문.pos("보유량")).Text = TRG(NullToNum(drv("STOCKamount")), config.xxPICPR)
            .Cells(nRow, fpu주문.pos("실재고")).Text = TRG(NullToNum(drv("realampay")), config.xxPICPR)
            .Cells(nRow, fpu주문.pos("주문수정량")).Text = NullToNum(drv("rampay"))
            .Cells(nRow, fpu주문.pos("청구단가")).Text = drv("chung")
            .Cells(nRow, fpu주문.pos("청구금액")).Text = ""
            .Cells(nRow, fpu주문.pos("총금액")).Text = drv("InAmt")
            .Cells(nRow, fpu주문.pos("입고처리")).Text = NullToNum(drv("inuse"))
            .Cells(nRow, fpu주문.pos("담당사원")).Text = NullToStr(drv("empname"))
            .Cells(nRow, fpu주문.pos("입고처리일자")).Text = NullToStr(drv("intime"))
            .Cells(nRow, fpu주문.pos("전표일련번호")).Text = NullToNum(drv("Jinum"))
            .Cells(nRow, fpu주문.pos("suju_code")).Text = NullToNum(drv("suju_code"))
            .Cells(nRow, fpu주문.pos("suju_seq")).Text = NullToNum(drv("suju_seq"))
            ' In per-order mode, the order number, supplier and employee come from the active row
            ' of the per-order list. They overwrite the 거래처 value written from the data row above.
            If FpGTITS.RowCount > 0 Then
                Dim n행 As Integer = FpGTITS.ActiveRowIndex
                .Cells(nRow, fpu주문.pos("발주번호")).Text = FpGTITS.Cells(n행, fpu온라인수주.pos("발주번호")).Text
                .Cells(nRow, fpu주문.pos("거래처")).Text = FpGTITS.Cells(n행, fpu온라인수주.pos("거래처")).Text
                .Cells(nRow, fpu주문.pos("사원")).Text = FpGTITS.Cells(n행, fpu온라인수주.pos("사원")).Text
            End If
        End With
        ' Runs only after every cell of the row has been filled.
        F행색칠(nRow)
    End Sub
    ''' <summary>
    ''' Searches from just below the active row, so pressing search again moves on to the next
    ''' match. In per-order mode, the two date choices filter the per-order list instead of
    ''' searching.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim Find행 As Integer
        Dim collabel As String
        Dim nCount As Integer
        Dim Find열 As Integer

        ' Does nothing without a chosen search field or when the grid is empty.
        If cb정렬.SelectedIndex < 0 Or fpS.RowCount = 0 Then Exit Sub
        If ck건별조회.Checked Then
            ' Choices 7 and 8 are the order date and receipt date. Rows whose date text gives 0
            ' from drAT against the search text are hidden and the rest are shown. Blank search
            ' text leaves visibility unchanged.
            If cb정렬.SelectedIndex = 7 Or cb정렬.SelectedIndex = 8 Then
                Dim Sort_Col As String
                If tb검색.Text.Trim = "" Then Exit Sub
                Select Case cb정렬.SelectedIndex
                    Case 7
                        Sort_Col = "발주일"
                    Case 8
                        Sort_Col = "입고일"
                End Select
                For i As Integer = 0 To FpGTITS.RowCount - 1
                    If drAT(tb검색.Text.Trim, FpGTITS.Cells(i, fpu온라인수주.pos(Sort_Col)).Text, False) = 0 Then
                        FpGTITS.Rows(i).Visible = False
                    Else
                        FpGTITS.Rows(i).Visible = True
                    End If
                Next
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        Find행 = -1
        Find열 = -1
        ' Wraps to the top after a failed search or when the next row would pass the end. For
        ' example, with 10 rows and row 9 active, nCount becomes 10, which is greater than 9, so
        ' it resets to 0.
        nCount = fpS.ActiveRow.Index + 1
        If is검색실패 Or nCount > fpS.RowCount - 1 Then nCount = 0
        collabel = cb정렬.Items(cb정렬.SelectedIndex)


        ' Choice 6, and 7 or 8 outside per-order mode, fall to the Case Else branch and search the
        ' pharmacy name column.
        Select Case cb정렬.SelectedIndex
            Case 0
                Find열 = fpu주문.pos("발주번호")
            Case 1
                Find열 = fpu주문.pos("발주일자")
            Case 2
                Find열 = fpu주문.pos("거래처명")
            Case 3
                Find열 = fpu주문.pos("제약회사명")
            Case 4
                Find열 = fpu주문.pos("품목코드")
            Case 5
                Find열 = fpu주문.pos("품목명")
            Case Else
                Find열 = fpu주문.pos("약국명")
        End Select

        ' When the chosen label contains 약국명, each cell and the search text are both passed
        ' through drVAL and must be equal. Otherwise the Spread search scans only the chosen
        ' column from nCount to the last row and writes the hit into Find행 and Find열.
        If drAT("약국명", cb정렬.Text, False) > 0 Then
            For i As Integer = nCount To fpS.RowCount - 1
                If drVAL(fpS.Cells(i, Find열).Text, True) = drVAL(tb검색.Text, True) Then
                    Find행 = i
                    Exit For
                End If
            Next
        Else
            fp.Search(0, tb검색.Text, False, True, True, True, nCount, Find열, fpS.RowCount - 1, Find열, Find행, Find열)
        End If

        ' On a hit, the old selection is cleared so that only the found cell is selected and
        ' centred, and the wrap flag is reset. On a miss, a message is shown and the wrap flag is
        ' set.
        If Find행 > -1 And Find열 > -1 Then
            fpS.RemoveSelection(0, 0, fpS.RowCount, fpS.ColumnCount)
            fpS.SetActiveCell(Find행, Find열)
            fpS.AddSelection(Find행, Find열, 1, 1)
            fp.ShowRow(0, Find행, FarPoint.Win.Spread.VerticalPosition.Center)
            is검색실패 = False
        Else
            SIGN("검색결과가 없습니다", 2, "검색확인")
            is검색실패 = True
        End If
        If ck건별조회.Checked Then
            FpGTIT.Focus()
        Else
            fp.Focus()
        End If
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' KeyValue 13 is Enter, which runs the same search as the search button.
    ''' </summary>
    Private Sub tb검색_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyValue = Keys.Enter Then bt검색_Click(sender, e)
    End Sub
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        ' When the button reads 복구, it re-enables the edit buttons, the search group and the grid
        ' and changes its caption back to 종료. Otherwise it closes the form.
        If bt종료.Text = "복구" Then
            bt추가.Enabled = True : bt수정.Enabled = True : bt삭제.Enabled = True
            gb검색.Enabled = True
            bt종료.Text = "종료"
            fp.Enabled = True
        Else
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Re-sorts the whole sheet in ascending order on up to three keys, compared with the default
    ''' comparer. Choices 7 and 8 hand over to the search handler instead.
    ''' </summary>
    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        Dim nRow As Integer
        Dim strsort() As FarPoint.Win.Spread.SortInfo
        ' Changes of sort choice are ignored until is로드완료 is True.
        If is로드완료 = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ReDim strsort(2)
        Select Case cb정렬.SelectedIndex
            Case 0
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주번호"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("품목명"), True, System.Collections.Comparer.Default)
            Case 1
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주일자"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("품목명"), True, System.Collections.Comparer.Default)
            Case 2
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("거래처명"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
            Case 3
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("제약회사명"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
            Case 4
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("품목코드"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
            Case 5
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("EDI"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("발주번호"), True, System.Collections.Comparer.Default)
                strsort(2) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
            Case 6
                ReDim strsort(1)
                strsort(0) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("약국명"), True, System.Collections.Comparer.Default)
                strsort(1) = New FarPoint.Win.Spread.SortInfo(fpu주문.pos("일련번호"), True, System.Collections.Comparer.Default)
            Case 7 '발주일
                ' The cursor is restored first because the search handler sets the wait cursor
                ' itself.
                Me.Cursor = Cursors.Arrow
                bt검색_Click(sender, e)
                Exit Sub
            Case 8 '입고일
                Me.Cursor = Cursors.Arrow
                bt검색_Click(sender, e)
                Exit Sub
        End Select
        ' Unhides every per-order row, which undoes any date filter applied by the search handler.
        For nRow = 0 To FpGTITS.RowCount - 1
            FpGTITS.Rows(nRow).Visible = True
        Next
        fpS.SortRows(0, fpS.RowCount, strsort)
        If ck건별조회.Checked Then
            FpGTIT.Focus()
        Else
            fp.Focus()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim nRow As Integer
        nRow = fpS.ActiveRowIndex
    End Sub
    Private Sub fp_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
    End Sub
    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        ' The online-order timer is stopped while the modal dialog is open and restarted
        ' afterwards, whether or not the dialog was confirmed.
        tm온라인주문신청.Stop()
        Dim Item As XORDERedit
        Item = New XORDERedit
        Item.is추가 = True
        Item.FILE = s주문테이블
        Item.WorkName = autm
        Item.WorkName2 = autn
        ' The dialog receives this form's column map and sheet, so it works on the same grid.
        Item.f = fpu주문
        Item.fpS = Me.fpS
        ' In per-order mode, the order number, supplier and employee are locked and pre-filled
        ' from the active per-order row. The employee column is found through config.SaName.
        If ck건별조회.Checked Then
            Item.tb발주번호.ReadOnly = True
            Item.tb거래처.ReadOnly = True
            Item.tb사원.ReadOnly = True
            If FpGTITS.RowCount > 0 Then
                Dim n행 As Integer = FpGTITS.ActiveRowIndex
                Item.tb발주번호.Text = FpGTITS.Cells(n행, fpu온라인수주.pos("발주번호")).Text
                Item.tb거래처.Text = FpGTITS.Cells(n행, fpu온라인수주.pos("거래처")).Text
                Item.tb사원.Text = FpGTITS.Cells(n행, fpu온라인수주.pos(config.SaName("사원"))).Text
            End If
        End If
        If Item.ShowDialog() = DialogResult.OK Then
            i재선택행 = Item.n커서위치 : i재선택코드 = Item.NewCode
            ' In the single-line If, the Else branch contains both F주문목록읽기() and F주문내역읽기(""). Per-order
            ' mode calls only F주문품목요약().
            If ck건별조회.Checked Then F주문품목요약() Else F주문목록읽기() : F주문내역읽기("")
        End If
        Item.Dispose()
        tm온라인주문신청.Start()
    End Sub
    ''' <summary>
    ''' Works like the add handler but opens the dialog in edit mode. In per-order mode it locks the
    ''' header fields without pre-filling them.
    ''' </summary>
    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click
        tm온라인주문신청.Stop()
        Dim Item As XORDERedit
        Item = New XORDERedit
        Item.is추가 = False
        Item.FILE = s주문테이블
        Item.WorkName = autm
        Item.WorkName2 = autn
        Item.f = fpu주문
        Item.fpS = Me.fpS
        If ck건별조회.Checked Then
            Item.tb발주번호.ReadOnly = True
            Item.tb거래처.ReadOnly = True
            Item.tb사원.ReadOnly = True
        End If
        If Item.ShowDialog() = DialogResult.OK Then
            i재선택행 = Item.n커서위치 : i재선택코드 = Item.NewCode
            ' Reloads by the same route as after an add: F주문품목요약() in per-order mode, otherwise
            ' F주문목록읽기() followed by F주문내역읽기("").
            If ck건별조회.Checked Then F주문품목요약() Else F주문목록읽기() : F주문내역읽기("")
        End If
        Item.Dispose()
        tm온라인주문신청.Start()
    End Sub
End Class
