Imports System.Text
Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the row arrays in aRows into the grid. Each array is indexed by column number. With
    ''' sPos "앞" the rows go above the active row and the rows below are pushed down; otherwise they
    ''' go after the row returned by 마지막품목행. bCopy picks the log category, "행복사" or "행이동". Example:
    ''' active row 5, RowCount 10 and 3 rows means rows 9..5 move to 12..8 and rows 5..7 receive the
    ''' copies.
    ''' </summary>
    Private Sub F복사쓰기(ByVal aRows As ArrayList, Optional ByVal sPos As String = "앞", Optional ByVal bCopy As Boolean = False)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Mycode As String
        Dim msku As String
        Dim mRow As Integer
        Dim i As Integer
        Dim j As Integer
        Dim mCode As Integer
        Dim K As IL91_BIGO2
        If sPos = "앞" Then
            mRow = fpS.ActiveRow.Index
            ' The last index is captured before Row증가 grows RowCount, so the shift starts from the
            ' old last row.
            Dim t = fpS.RowCount - 1
            Call Row증가(aRows.Count, True)
            ' Moving bottom-up writes each row into space that is already free, so no row is
            ' overwritten before it has moved.
            For i = t To mRow Step -1
                For j = 0 To fpS.ColumnCount - 1
                    fpS.Cells(i + aRows.Count, j).Value = fpS.Cells(i, j).Value
                Next
            Next
        Else
            mRow = 마지막품목행() + 1
            Call Row증가(aRows.Count, True)
        End If
        K = New IL91_BIGO2

        For i = 0 To aRows.Count - 1
            ' The source's 거래코드 drives the SA_JNO, 거래처 and 거래선 choices below for this row.
            mCode = aRows(i)(f.pos("거래코드", True, True))
            For j = 0 To fpS.ColumnCount - 1
                ' Every column is first copied verbatim, and the Select below then overwrites only
                ' the columns it matches. Select Case takes the first Case that matches.
                fpS.Cells(i + mRow, j).Value = aRows(i)(j)
                ' In copy mode only 입수량, 외화, 상태 and 금액 are reset; every other column keeps the
                ' source value.
                If bCopy Then
                    Select Case j
                        Case f.pos("입수량", True, True)
                            fpS.Cells(i + mRow, j).Value = 0
                        Case f.pos("단가", True, True)
                            fpS.Cells(i + mRow, f.pos("외화", True, True)).Text = "0"
                        Case f.pos("상태", True, True)
                            ' 상태 is rebuilt from the source value with autokey발주 and 검수량 set to 0.
                            K.Decoding(aRows(i)(j))
                            K.autokey발주 = 0
                            K.검수량 = 0
                            fpS.Cells(i + mRow, f.pos("상태", True, True)).Text = K.Encoding
                        Case f.pos("금액", True, True)
                            fpS.Cells(i + mRow, f.pos("금액", True, True)).Value = 0
                    End Select
                Else
                    Select Case j
                        Case f.pos("입수량", True, True)
                            fpS.Cells(i + mRow, j).Value = 0
                        Case f.pos("단가", True, True)
                            fpS.Cells(i + mRow, f.pos("외화", True, True)).Text = "0"
                        Case f.pos("일자", True, True)
                            fpS.Cells(i + mRow, j).Text = mJunNo
                        Case f.pos("SA_JNO", True, True)
                            ' When the work kind equals kind복사읽기, SA_JNO takes the source's 거래코드;
                            ' otherwise it takes the current work kind.
                            If (kind복사읽기 = InWorkKind) Then
                                fpS.Cells(i + mRow, j).Text = mCode
                            Else
                                fpS.Cells(i + mRow, j).Text = InWorkKind
                            End If

                        Case f.pos("거래처", True, True)
                            ' For work kinds 7 and 8 the source 거래처 is kept. Otherwise it becomes
                            ' mCust, unless mJi is positive and both the work kind and the trade
                            ' code are in the lists. Example: InWorkKind 19, mCode 11 and mJi 40
                            ' give 40.
                            If ASCAN({7, 8}, InWorkKind) <= -1 Then
                                If mJi > 0 Then
                                    If ASCAN({19, 20, 22, 23, 26}, InWorkKind) > -1 Then
                                        If ASCAN({5, 6, 7, 8, 11, 12}, mCode) > -1 Then
                                            fpS.Cells(i + mRow, j).Text = mJi
                                            ' Exit Select skips the mCust fallback; the column
                                            ' loop still goes on.
                                            Exit Select
                                        End If
                                    End If
                                End If

                                fpS.Cells(i + mRow, j).Text = mCust
                            End If
                        Case f.pos("사원", True, True)
                            ' A setting of 3 keeps the source row's employee; any other setting
                            ' stamps mSa.
                            If config.cfgFJUNINP17 = 3 Then
                                fpS.Cells(i + mRow, j).Text = aRows(i)(f.pos("사원", True, True))
                            Else
                                fpS.Cells(i + mRow, j).Text = mSa
                            End If
                        Case f.pos("거래선", True, True)
                            ' For these work kinds, when the source 거래선 or 거래처 is positive, codes
                            ' 11 and 12 move the source 거래선 into the 거래처 column, and other codes
                            ' set 거래선 to mJi. Example: mCode 5 and mJi 40 give 거래선 40.
                            If ASCAN({19, 20, 22, 23, 26}, InWorkKind) > -1 Then
                                If aRows(i)(j) > 0 Or aRows(i)(f.pos("거래처", True, True)) > 0 Then
                                    Select Case mCode
                                        Case 11, 12
                                            fpS.Cells(i + mRow, f.pos("거래처", True, True)).Text = aRows(i)(f.pos("거래선", True, True))
                                        Case Else
                                            fpS.Cells(i + mRow, j).Text = mJi
                                    End Select
                                    Exit Select
                                End If
                            End If

                            ' Otherwise, a source 거래선 of 7, 8, 11 or 12 is replaced by the source
                            ' 거래처. Failing that, it takes 입고창고 when is입출고창고용거래 holds, or 0.
                            If ASCAN({7, 8, 11, 12}, aRows(i)(j)) > -1 Then
                                fpS.Cells(i + mRow, j).Text = aRows(i)(f.pos("거래처", True, True))
                            Else
                                If is입출고창고용거래() Then
                                    fpS.Cells(i + mRow, j).Text = aRows(i)(f.pos("입고창고", True, True))
                                Else
                                    fpS.Cells(i + mRow, j).Text = 0
                                End If
                            End If
                        Case f.pos("입고창고", True, True), f.pos("반품창고", True, True), f.pos("매출창고", True, True), f.pos("이체창고", True, True)
                            fpS.Cells(i + mRow, j).Value = aRows(i)(j)
                        Case f.pos("계산서번호", True, True)
                            If ASCAN({18, 17, 26, 10, 27}, InWorkKind) > -1 Then
                                fpS.Cells(i + mRow, f.pos("매출금액", True, True)).Value = 0
                                fpS.Cells(i + mRow, f.pos("지급기일", True, True)).Text = ""
                            Else
                                fpS.Cells(i + mRow, f.pos("계산서번호", True, True)).Value = aRows(i)(j)
                            End If
                        Case f.pos("상태", True, True)
                            K.Decoding(aRows(i)(j))
                            K.autokey발주 = 0
                            K.검수량 = 0
                            fpS.Cells(i + mRow, f.pos("상태", True, True)).Text = K.Encoding
                        Case f.pos("입금가능금액", True, True), f.pos("지연일수", True, True), f.pos("배송료", True, True), f.pos("송장번호", True, True)
                            fpS.Cells(i + mRow, j).Value = aRows(i)(j)
                        Case f.pos("동시작업코드", True, True)
                            ' Only 동시번호 is zeroed here; 동시작업코드 keeps its copied value.
                            fpS.Cells(i + mRow, f.pos("동시번호", True, True)).Value = 0
                    End Select
                End If

                ' pCode is re-read on every column pass, so it sees whatever has been written to
                ' 재고코드 so far in this row.
                Dim pCode As Integer = fpS.Cells(i + mRow, f.pos("재고코드", True, True)).Value

                ' Rows appended with "뒤" also store each listed source value negated in its paired
                ' discount column. The paired text column gets the cell's value formatted by TRA
                ' with that column's picture. Example: 단가 1200 gives 금액할인 -1200.
                If sPos = "뒤" Then
                    Select Case j
                        Case f.pos("단가", True, True)
                            ' The 단가 path applies only to products outside config.x특수목적_할인품목코드,
                            ' and the 외화 path only to products inside it; a 재고코드 of 0 takes
                            ' neither.
                            If pCode > 0 And Array.IndexOf(config.x특수목적_할인품목코드, pCode) = -1 Then
                                fpS.Cells(i + mRow, f.pos("금액할인", True, True)).Value = aRows(i)(j) * -1
                                fpS.Cells(i + mRow, f.pos("외화", True, True)).Text =
                                    TRA(fpS.Cells(i + mRow, j).Value, xxPICEA).TrimStart()
                            End If
                        Case f.pos("외화", True, True)
                            If pCode > 0 And Array.IndexOf(config.x특수목적_할인품목코드, pCode) > -1 Then
                                fpS.Cells(i + mRow, f.pos("외화할인", True, True)).Value = aRows(i)(j) * -1
                                fpS.Cells(i + mRow, f.pos("실수량", True, True)).Text =
                                    TRA(fpS.Cells(i + mRow, j).Value, xxPICPR).TrimStart()
                            End If
                        Case f.pos("일계", True, True)
                            fpS.Cells(i + mRow, f.pos("일계할인", True, True)).Value = aRows(i)(j) * -1
                            fpS.Cells(i + mRow, f.pos("판매할인", True, True)).Text =
                                    TRA(fpS.Cells(i + mRow, j).Value, xxPICGUM).TrimStart()
                        Case f.pos("금액", True, True)
                            fpS.Cells(i + mRow, f.pos("부가세할인", True, True)).Value = aRows(i)(j) * -1
                            fpS.Cells(i + mRow, f.pos("구매할인", True, True)).Text =
                                    TRA(fpS.Cells(i + mRow, j).Value, xxPICGUM).TrimStart()
                        Case f.pos("입수량", True, True)
                            ' Box columns are filled only when cfgFWORK is not 38, the product
                            ' code is positive and cfgFJUNINP5 is 5.
                            If cfgFWORK <> 38 Then
                                If pCode > 0 And cfgFJUNINP5 = 5 Then
                                    fpS.Cells(i + mRow, f.pos("내부박스", True, True)).Text =
                                        TRA(drVAL(aRows(i)(j), True) * -1, xxPIC박스)
                                    fpS.Cells(i + mRow, f.pos("외부박스", True, True)).Text =
                                        TRA(drVAL(aRows(i)(j), True) * -1, xxPIC박스)
                                End If
                            End If
                    End Select
                End If
            Next

            ' The log text starts with sPos (omitted in copy mode) plus "행 n번 복사" and then every
            ' non-empty cell value followed by a comma. Example: "뒤", i=0 gives "뒤행 1번 복사" and
            ' then the values.
            Mycode = util.StrIF(bCopy, "", sPos) & "행 " & i + 1 & "번 복사"
            msku = fpS.Cells(i + mRow, f.pos("검색", True, True)).Text

            For j = 0 To fpS.ColumnCount - 1
                If fpS.Cells(i + mRow, j).Value IsNot Nothing Then
                    Mycode &= fpS.Cells(i + mRow, j).Value.ToString.Trim & ","
                End If
            Next

            ' One log entry is written per copied row, under this slip's date, number and the
            ' row's 검색 text.
            Call F작업로그기록(Mycode, util.StrIF(bCopy, "행복사", "행이동"), False, mDate, mJunNo, msku)
        Next

        ' mUpdate records that the sheet now has unsaved changes.
        mUpdate = True
        Call Lock쉬트(mRow, -1, -1)
        ' Totals are recalculated once, after all rows are placed, and not per row.
        Call SCR_SUM전체재계산()
        Call SumDisp(False)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' The wait cursor is cleared before GoNextRow moves the selection.
        Call GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Inserts one empty row at the active row. The grid grows by one, every row from the active
    ''' one down shifts one place lower, and the active row is blanked. Example: active row 3 of 8
    ''' means rows 7..3 move to 8..4 and row 3 is cleared.
    ''' </summary>
    Private Sub F빈줄삽입()
        Dim i As Integer
        Dim j As Integer
        Dim mRow As Integer

        ' The last index is captured before Row증가 adds the new row, so the shift starts at the old
        ' bottom.
        Dim mRows = fpS.RowCount - 1
        mRow = fpS.ActiveRow.Index

        '하나 만들고
        Call Row증가(1, False)

        '데이터를 복사한다.
        For i = mRows To mRow Step -1
            For j = 0 To fpS.ColumnCount - 1
                fpS.Cells(i + 1, j).Value = fpS.Cells(i, j).Value
            Next
        Next

        '첫줄은 클리어.
        For j = 0 To fpS.ColumnCount - 1
            ' Only the active row is cleared; its old contents are already at the next row.
            fpS.Cells(mRow, j).Text = ""
        Next

        ' The lock state is reapplied from the inserted row onward, because every row below it has
        ' moved.
        Call Lock쉬트(mRow, -1, -1)
        Call GoNextRow(True, False)
    End Sub
End Class
