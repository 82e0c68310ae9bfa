Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Dim c이전단위명 As String
    Dim c새단위명 As String


    Dim aarg As System.Drawing.Color
    Dim aarh As System.Drawing.Color
    Dim aari As System.Drawing.Color

    ''' <summary>
    ''' Runs when a unit combo closes and works with fp_ComboDropDown: fp_ComboDropDown stores the unit name before the list
    ''' opens, and this handler reads it afterwards. If the unit changed, say from "BOX" to "EA",
    ''' the six code and quantity cells of the row are blanked. Then the row's 구분 value decides
    ''' which cells are locked, how they are coloured and where the cursor goes, and F그리드다시칠하기 repaints
    ''' the grid.
    ''' </summary>
    Private Sub fp_ComboCloseUp(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ComboCloseUp

        ' The row and column are kept as Object, so every Cells call converts the row with CInt.
        Dim ㅁㄴㅇㄹ, ㅇㄴㅁㄹ As Object
        Dim 기본색 As System.Drawing.Color
        ㅁㄴㅇㄹ = fp.ActiveSheet.ActiveRowIndex
        ㅇㄴㅁㄹ = fp.ActiveSheet.ActiveColumnIndex


        ' Read after the list closes, so this is the unit the user just picked.
        c새단위명 = fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("단위명", True, True)).Text

        ' Picking the same unit again leaves the stored codes and quantities untouched; only a
        ' real change clears them.
        If c이전단위명 <> c새단위명 Then

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Text = ""
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Text = ""
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Text = ""
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Text = ""
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Text = ""
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Text = ""

        End If

        '바코드 행 색상 표기--------------------------------------------------------------------------------------------------

        Dim 구분값 As String = fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("구분", True, True)).Text

        ' 본품 row: aaqx and aaqz are locked, while aaqy and aara stay editable. 바코드1 is locked and
        ' greyed with aarg.
        If 구분값 = "본품" Then

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Locked = True

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Locked = True

            ' 바코드2 is locked when util.drVAL gives a value above 0 for the serial link flag, and
            ' left editable otherwise. Each kind branch below repeats this test.
            If util.drVAL(fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("시리얼바코드연결여부", True, True)).Text, True) > 0 Then
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = aarg
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = True
            Else
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = 기본색
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = False

            End If

            ' SetActiveCell moves the cursor and AddSelection highlights that single cell (1 row
            ' by 1 column), so both always point at the same cell.
            fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aaqx)
            fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aaqx, 1, 1)

        ElseIf 구분값 = "낱개" Then

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Locked = True
            ' Colour and lock are interleaved here, but aara and aaqz both end up aarg-coloured
            ' and locked, so in a 낱개 row only 바코드2 can be editable.
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Locked = True

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Locked = True

            If util.drVAL(fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("시리얼바코드연결여부", True, True)).Text, True) > 0 Then
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = aarg
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = True
            Else
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = 기본색
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = False
            End If

            fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aaqx)
            fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aaqx, 1, 1)

        ElseIf 구분값 = "혼합본품" Then

            ' 혼합본품 row: all four indexed cells and 바코드1 are locked, because 바코드1 and 수량1 are
            ' filled in by code just below.
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Locked = True

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Locked = True

            ' The barcode comes from config.GURARR(10) and the quantity is fixed at "10",
            ' overwriting anything the user typed.
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Text = config.GURARR(10)
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("수량1", True, True)).Text = "10"

            If util.drVAL(fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("시리얼바코드연결여부", True, True)).Text, True) > 0 Then

                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = aarg
                fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = True

                ' 바코드2 is locked just above, so the cursor skips to 자동입력여부.
                fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aapd.pos("자동입력여부", True, True))
                fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aapd.pos("자동입력여부", True, True), 1, 1)

            Else
                fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aapd.pos("수량2", True, True))
                fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aapd.pos("수량2", True, True), 1, 1)
            End If


        ElseIf 구분값 = "제작용" Then

            ' 제작용 row: all four indexed cells are locked, both barcodes are opened for typing, and
            ' the cursor starts on 바코드1.
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Locked = True

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = False

            fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True))
            fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True), 1, 1)

        ElseIf 구분값 = "혼합낱개" Then

            ' 혼합낱개 row: aaqx and aaqy plus both barcodes are editable, and aara and aaqz are
            ' locked. A 구분 value outside these five kinds changes no locks, but F그리드다시칠하기 still runs.
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqx).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqy).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aara).Locked = True
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).BackColor = aarg
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aaqz).Locked = True

            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드1", True, True)).Locked = False
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).BackColor = 기본색
            fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("바코드2", True, True)).Locked = False

            fpS.SetActiveCell(CInt(ㅁㄴㅇㄹ), aaqx)
            fpS.AddSelection(CInt(ㅁㄴㅇㄹ), aaqx, 1, 1)

        End If

        '바코드 행 색상 표기--------------------------------------------------------------------------------------------------

        F그리드다시칠하기()

        ' Cleared so that a close-up without a preceding drop-down compares against an empty
        ' previous unit.
        c이전단위명 = ""
        c새단위명 = ""

    End Sub

    ''' <summary>
    ''' Stores the row's current unit name in c이전단위명 when the combo list opens, so the close-up
    ''' handler can tell whether the choice changed.
    ''' </summary>
    Private Sub fp_ComboDropDown(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ComboDropDown

        Dim ㅁㄴㅇㄹ, ㅇㄴㅁㄹ As Object
        ㅁㄴㅇㄹ = fp.ActiveSheet.ActiveRowIndex
        ㅇㄴㅁㄹ = fp.ActiveSheet.ActiveColumnIndex

        c이전단위명 = fpS.Cells(CInt(ㅁㄴㅇㄹ), aapd.pos("단위명", True, True)).Text

    End Sub

    ''' <summary>
    ''' Repaints the whole grid after an edit. Columns 0 to 9 are handled as a fixed block and
    ''' columns 10 and up as data. Cells already coloured aarf or aari are treated as protected: the
    ''' row sweeps skip them, and only the active-row branch that matches a linked row overwrites
    ''' them with aarh. The active row and column are read once at the start and used for every
    ''' later step.
    ''' </summary>
    Private Sub F그리드다시칠하기()

        Dim ㅈㅂㄹ As Integer
        Dim ㅇㅁㅇ As Integer

        ㅈㅂㄹ = fpS.ActiveRowIndex : ㅇㅁㅇ = fpS.ActiveColumnIndex

        Try

            ' And binds tighter than Or, and neither short-circuits, so the condition below reads
            ' as (both link flags differ from "0") Or (바코드연결여부 is not empty). All three cells are
            ' always read.
            For 행 As Integer = 0 To fpS.RowCount - 1

                If (fpS.Cells(행, aapd.pos("바코드연결여부", True, True)).Text <> "0") And (fpS.Cells(행, aapd.pos("시리얼바코드연결여부", True, True)).Text <> "0") Or fpS.Cells(행, aapd.pos("바코드연결여부", True, True)).Text <> "" Then

                    For 열 As Integer = 10 To fpS.ColumnCount - 1
                        If fpS.Cells(행, 열).BackColor <> aarf And fpS.Cells(행, 열).BackColor <> aari Then
                            fpS.Cells(행, 열).BackColor = aarf
                        End If
                    Next

                Else

                    For 열 As Integer = 10 To fpS.ColumnCount - 1
                        If fpS.Cells(행, 열).BackColor <> aarf And fpS.Cells(행, 열).BackColor <> aari Then
                            fpS.Cells(행, 열).BackColor = System.Drawing.Color.White
                        End If
                    Next

                End If

                ' The 번호 column is reset to white on every row, whatever colour the row sweep gave
                ' it.
                fpS.Cells(행, aapd.pos("번호", True, True)).BackColor = System.Drawing.Color.White

            Next

            ' The focus frame is hidden while the cursor is in the fixed block. For example,
            ' active column 5 gives no frame, while column 12 gets a 2-pixel solid indicator.
            If ㅇㅁㅇ > -1 And ㅇㅁㅇ < 10 Then
                fp.FocusRenderer = Nothing
            Else
                fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(System.Drawing.ColorTranslator.FromHtml("#FF7F00"), 2)
            End If

            ' Every fixed-block cell is recoloured on every call, so the active-row shade given
            ' next only ever marks the current row.
            For ㅈㅂ As Integer = 0 To 9
                For ㅈㅅㅂ As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(ㅈㅅㅂ, ㅈㅂ).BackColor = System.Drawing.ColorTranslator.FromHtml("#ECF4FC")
                Next
            Next

            For ㅈㅂ As Integer = 0 To 9
                fpS.Cells(ㅈㅂㄹ, ㅈㅂ).BackColor = System.Drawing.ColorTranslator.FromHtml("#C7E7F2")
            Next


            ' The active row's data cells get the highlight aarh. In a linked row this covers
            ' protected cells too and removes the focus frame, while other rows keep their aarf
            ' and aari cells.
            For 열 As Integer = 10 To fpS.ColumnCount - 1

                If (fpS.Cells(ㅈㅂㄹ, aapd.pos("바코드연결여부", True, True)).Text <> "0") And (fpS.Cells(ㅈㅂㄹ, aapd.pos("시리얼바코드연결여부", True, True)).Text <> "0") Or fpS.Cells(ㅈㅂㄹ, aapd.pos("바코드연결여부", True, True)).Text <> "" Then

                    fpS.Cells(ㅈㅂㄹ, 열).BackColor = aarh
                    fp.FocusRenderer = Nothing

                Else

                    If fpS.Cells(ㅈㅂㄹ, 열).BackColor <> aarf And fpS.Cells(ㅈㅂㄹ, 열).BackColor <> aari Then
                        fpS.Cells(ㅈㅂㄹ, 열).BackColor = aarh
                    End If

                End If

            Next

            ' Only for a data column: in a linked row the active cell is locked. Otherwise it is
            ' unlocked and whitened, unless it carries a protected colour, in which case only the
            ' focus frame is dropped.
            If ㅇㅁㅇ > 9 Then

                If (fpS.Cells(ㅈㅂㄹ, aapd.pos("바코드연결여부", True, True)).Text <> "0") And (fpS.Cells(ㅈㅂㄹ, aapd.pos("시리얼바코드연결여부", True, True)).Text <> "0") Or fpS.Cells(ㅈㅂㄹ, aapd.pos("바코드연결여부", True, True)).Text <> "" Then

                    fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).Locked = True
                    fp.FocusRenderer = Nothing

                Else

                    If fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).BackColor <> aarf And fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).BackColor <> aari Then

                        fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).Locked = False
                        fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).BackColor = System.Drawing.Color.White

                    Else

                        fp.FocusRenderer = Nothing

                    End If

                End If

            End If

            ' Header row 1 holding "번호" marks the number column. That cell is always unlocked and
            ' framed, overriding the earlier focus decisions.
            If fpS.ColumnHeader.Cells(1, ㅇㅁㅇ).Text = "번호" Then

                fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).Locked = False
                fpS.Cells(ㅈㅂㄹ, ㅇㅁㅇ).BackColor = System.Drawing.Color.White
                fp.FocusRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(System.Drawing.ColorTranslator.FromHtml("#FF7F00"), 2)

            End If


        Catch ex As Exception
            ' Any exception, such as a bad column index, stops the repaint partway, leaves the
            ' rows already recoloured as they are, and shows only a generic message.
            MsgBox("오류가 발생하였습니다.")
        End Try

    End Sub

End Class
