Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form


    Dim wlb, wlc As Integer
    ''' <summary>
    ''' Combo cell type assigned to one cell of every row; its Items list is indexed by transaction
    ''' type minus one to get the type's display text.
    ''' </summary>
    Dim m거래구분콤보 As New FarPoint.Win.Spread.CellType.ComboBoxCellType

    ''' <summary>
    ''' Rows b through c are prepared one at a time, with defaults of 0 and F줄수() - 1 when left at
    ''' -1, so a call with no range covers every row. The connection a is only used for the stock
    ''' and lot lookups. The mouse cursor shows a wait cursor until the loop ends.
    ''' </summary>
    Private Sub wno(ByVal a As OleDb.OleDbConnection, Optional ByVal b As Integer = -1, Optional ByVal c As Integer = -1, Optional ByVal d As Boolean = False)

        Dim i As Integer, tp As Integer
        Dim ty1 As Integer
        Dim w_item As Integer
        Dim w_si As Integer
        Dim w_lot As Integer, w_pack As Integer
        Dim wtmp As Integer

        Dim wotmpcurcur As System.Windows.Forms.Cursor
        wotmpcurcur = Me.Cursor
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If b = -1 Then b = 0
        If c = -1 Then c = F줄수() - 1

        For i = b To c

            ' Items are numbered from 1 although i starts at 0, and the header span covers two
            ' rows and one column.
            fpS.RowHeader.Cells(L1(i), 0).Text = i + 1
            fpS.AddRowHeaderSpanCell(L1(i), 0, 2, 1)

            tp = fpS.Cells(L1(i), f.pos("", True, True)).Value
            w_si = fpS.Cells(L1(i), f.pos("", True, True)).Value
            ' The two readings below are only taken when the stored value is positive; otherwise
            ' both are forced to 0.
            If w_si > 0 Then
                w_pack = fpS.Cells(L1(i), f.pos("", True, True)).Value
                ty1 = fpS.Cells(L1(i), f.pos("", True, True)).Value
            Else
                w_pack = 0
                ty1 = 0
            End If

            w_item = fpS.Cells(L1(i), f.pos("", True, True)).Value
            w_lot = fpS.Cells(L1(i), f.pos("", True, True)).Value

            ' An empty type of 0 becomes cfgFJUNINP19, or 7 when that setting is also 0; for
            ' example, both at 0 gives type 7, the case labelled sales below.
            If tp = 0 Then
                tp = IIf(config.cfgFJUNINP19 = 0, 7, config.cfgFJUNINP19) ' 2005/6/17 조건 추가
            End If
            fpS.Cells(L1(i), f.pos("", True, True)).Text = tp
            ' The third entry of the type's xKindColor set is the text colour.
            fpS.Cells(L1(i), f.pos("", True, True)).ForeColor = xKindColor(tp)(2)
            fpS.Cells(L1(i), f.pos("", True, True), L1(i), f.pos("", True, True)).Locked = True

            fpS.Cells(L2(i), f2.pos("", True, True), L2(i), f2.pos("", True, True)).Locked = True

            ' The cell is unlocked only when both tests pass: the type is in the first list and
            ' cfgFJUNINP5 is 5 or 6. The GoTo then skips the lock on the next line.
            If ASCAN(New Integer() {1, 2, 3, 4, 10, 15, 16, 17, 18, 99, 19, 20, 22, 23, 26, 27, 32, 98}, tp) > -1 Then
                If ASCAN(New Integer() {5, 6}, config.cfgFJUNINP5) > -1 Then
                    fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
                    GoTo ssss
                End If
            End If
            fpS.Cells(L1(i), f.pos("", True, True)).Locked = True
ssss:
            fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            fpS.Cells(L1(i), f.pos("", True, True)).CellType = m거래구분콤보

            Select Case tp
                Case 7  '매출 
                    fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                    ' When the stock value read for w_si is 10 or more, nothing further is
                    ' unlocked. Otherwise the cell is also unlocked when svFACC is 2. The row
                    ' value is appended to the query text.
                    If w_si > 0 AndAlso DBUtil.GuraeReadFast(a, "SELECT fstock from sitem where fno=", w_si, False, False) >= 10 Then
                    Else
                        If svFACC = 2 Then ' 2004/12/9
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        End If
                    End If
                Case 8  '매출취소
                    fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                    If w_si > 0 AndAlso DBUtil.GuraeReadFast(a, "SELECT fstock from sitem where fno=", w_si, False, False) >= 10 Then
                    Else
                        If svFACC = 2 Then ' 2004/12/9
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        End If
                    End If
                Case 9  '자체소비
                    ' Type 9 clears the row's amount-style cells to 0 or empty text, with no lock
                    ' change.
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Value = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Value = 0
                    fpS.Cells(L2(i), f2.pos("", True, True)).Text = ""
                    fpS.Cells(L2(i), f2.pos("", True, True)).Text = ""
                Case 10     '불량
                    fpS.Cells(L1(i), f.pos("", True, True)).Value = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = ""
            End Select


            ' With svFACC at 2, types 5, 6, 11, 12, 29 and 30 first get their cells unlocked by
            ' type. They are then locked again if w_pack or the lot's summed pack quantity reaches
            ' 10. For example, with w_pack = 12 the cell is re-locked whatever the lot holds.
            If svFACC = 2 Then '2007/01/14 
                If ASCAN(New Integer() {5, 6, 11, 12, 29, 30}, tp) > -1 Then
                    Select Case tp
                        Case 6, 29
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        Case 5, 30
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        Case 11, 12
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                    End Select

                    If w_pack >= 10 Then
                        If tp = 11 Then
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = True
                        Else
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = True
                        End If
                    End If

                    If w_lot > 0 Then
                        ' SUM gives NULL when no slot rows match, so the result passes through
                        ' util.NullToNum before the comparison.
                        wtmp = util.NullToNum(DBUtil.GuraeReadFast(a, "SELECT SUM(fpackqty) FROM slot WHERE fnumber=", w_lot, False, False))
                        If wtmp >= 10 Then
                            If tp = 11 Then
                                fpS.Cells(L2(i), f2.pos("", True, True)).Locked = True
                            Else
                                fpS.Cells(L2(i), f2.pos("", True, True)).Locked = True
                            End If
                        End If
                    End If
                End If
            End If


            ' Both conditions are evaluated because And does not short-circuit; both must be true
            ' to fill the slip numbers.
            If fpS.Cells(L2(i), f2.pos("", True, True)).Text = "" And (mCustKey = "T" OrElse mCustKey = "M") Then
                fpS.Cells(L1(i), f.pos("", True, True)).Value = mJunNo
                fpS.Cells(L2(i), f2.pos("", True, True)).Value = mJunNo
            End If

            If mCustKey = "T" OrElse mCustKey = "M" Then
                fpS.Cells(L1(i), f.pos("", True, True)).Text = mCustName
                fpS.Cells(L1(i), f.pos("", True, True)).Text = mCust
                ' wlb and wlc are only copied when a customer code is set; otherwise both cells
                ' get 0.
                If mCust > 0 Then
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = wlb
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = wlc
                Else
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                End If
            Else
                ' Without a fixed customer, type 7 with cfgBI_CUST at 0 clears the customer cells
                ' and keeps them as they are. Types 10 and 15 also skip the unlock, and every
                ' other type gets an editable customer cell.
                If (tp = 7 And config.cfgBI_CUST = 0) Then
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = ""
                    fpS.Cells(L1(i), f.pos("", True, True)).Text = 0
                    GoTo eee
                End If
                If tp = 10 Or tp = 15 Then GoTo eee         '2012-09-27
                fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            End If
eee:
            ' These types unlock the cell no matter which customer branch ran above.
            If ASCAN(New Integer() {11, 12, 20, 22, 23, 26, 28, 31}, tp) > -1 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            End If


            If tp = 19 And config.cfgFJUNINP10 = 2 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            End If

            ' Type groups decide which second-line cells open. For types in the first list, an
            ' item code found in config.x특수목적_비품목코드 keeps all of those cells locked. Settings
            ' cfgFITEMCODE, cfgFJUN_GUM and cfgFJUNINP18 open extra cells.
            Select Case tp
                Case 1, 2, 3, 4, 10, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 32
                    If Array.IndexOf(config.x특수목적_비품목코드, w_item) > -1 Then
                    Else
                        fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        If ASCAN(New Integer() {4, 11, 17, 19, 21}, config.cfgFITEMCODE) > -1 Then
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        End If
                        fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        If (config.cfgFJUN_GUM = 2 OrElse config.cfgFJUN_GUM = 3) Then
                            fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                        End If
                        If config.cfgFJUNINP18 = 2 Then
                            fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
                        End If
                    End If

                Case 7, 8, 11, 12

                    fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                    fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
                Case Else
                    fpS.Cells(L2(i), f2.pos("", True, True)).Locked = False
                    fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            End Select
            F행잠금(i)

            ' Runs after the type-based locking, so cfgFJUNINP17 at 2 or more unlocks this cell
            ' whatever the type decided.
            If config.cfgFJUNINP17 >= 2 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Locked = False
            End If

            ' Types 99 and 98 show a fixed label. Other types read the combo items at tp - 1, so
            ' type 7 shows Items(6).
            If tp = 99 Or tp = 98 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Text = "수금처리"
            ElseIf tp = 98 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Text = ""
            ElseIf tp = 96 Then
                fpS.Cells(L1(i), f.pos("", True, True)).Text = ""
            Else
                fpS.Cells(L1(i), f.pos("", True, True)).Text = m거래구분콤보.Items(tp - 1).ToString

            End If
            fpS.Cells(L1(i), f.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            fpS.Cells(L2(i), f2.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            fpS.Cells(L2(i), f2.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            fpS.Cells(L2(i), f2.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            fpS.Cells(L2(i), f2.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            fpS.Cells(L2(i), f2.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right


            ' The cell spans one row and two columns.
            fpS.AddSpanCell(L1(i), f.pos("", True, True), 1, 2)
            ' The border object sets only the bottom edge, leaving the other three sides as
            ' Nothing.
            fpS.Cells(L2(i), f2.pos("", True, True), L2(i), f2.pos("", True, True)).Border = New FarPoint.Win.ComplexBorder(Nothing, Nothing, Nothing, BottomBorder)

        Next

        ' The cursor saved before the loop is restored, and focus moves to the entry-type button.
        Me.Cursor = wotmpcurcur
        bt입력구분.Focus()

    End Sub
End Class
