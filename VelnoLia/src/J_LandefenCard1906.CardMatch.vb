Imports LormeLia
Imports LormeLia.util
Imports LormeLia.Config

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.ColumnDataModel
Imports FarPoint.Win.Spread.DrawingSpace
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entries 0 and 1 are converted with CInt and passed to SetMatchingDefault: entry 0 when rb여신
    ''' is checked, entry 1 otherwise. Both must therefore hold integer text.
    ''' </summary>
    Dim MatchingItems() As String
    Dim MatchingCol As fp유틸
    ''' <summary>
    ''' These column indices are read directly by every handler below. Col담당자지급액 also sets the upper
    ''' bound of the loop that resets back colours from column 0.
    ''' </summary>
    Dim Col구분 As Integer
    Dim Col거래처명 As Integer
    Dim Col담당자 As Integer
    Dim Col담당자명 As Integer
    Dim Col담당자전표번호 As Integer
    Dim Col전표번호 As Integer
    Dim Col담당자지급액 As Integer
    ''' <summary>
    ''' BackColor1 paints columns 10 onward of a fully matched row, and BackColor2 marks cells that
    ''' the combo handler locks.
    ''' </summary>
    Dim BackColor1 As Color
    Dim BackColor2 As Color
    ''' <summary>
    ''' ComboCloseUp copies the current 거래처 text into w_CustName and clears the row's match cells
    ''' when it differs from w_BefCustName.
    ''' </summary>
    Dim w_CustName As String
    Dim w_BefCustName As String
    ''' <summary>
    ''' Reset to zero at the start of each matching click; after the run, a value of zero gives the
    ''' "no matches" message, and SameCustYN chooses between the two count messages.
    ''' </summary>
    Dim SameCustMatchCnt As Integer

    Dim SameCustYN As Boolean

    ''' <summary>
    ''' The split result is indexed up to item 12, so the match string must yield at least 13 items.
    ''' Items 2 and 3 fill the names, 5 to 7 fill further cells, 8 and 9 are written only when
    ''' positive, 10 is used or replaced by a default, and 11 and 12 are voucher numbers.
    ''' </summary>
    Private Sub zvx(ByVal xSheet As FarPoint.Win.Spread.SheetView, ByVal arg_row As Integer, ByVal xMatchString As String)

        Dim xItems() As String
        Dim i As Integer

        xItems = util.drSPLIT(xMatchString, "", 13, 1000)

        xSheet.Cells(arg_row, Col거래처명).Text = xItems(2)
        xSheet.Cells(arg_row, Col담당자명).Text = xItems(3)
        xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = xItems(5)
        xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = xItems(6)
        xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = xItems(7)

        ' Only a positive numeric value is written; for example, an item 8 of "0" leaves Col구분
        ' blank instead of showing zero.
        If util.drVAL(xItems(8), True) > 0 Then
            xSheet.Cells(arg_row, Col구분).Text = xItems(8)
        Else
            xSheet.Cells(arg_row, Col구분).Text = ""
        End If

        If util.drVAL(xItems(9), True) > 0 Then
            xSheet.Cells(arg_row, Col담당자).Text = util.NullToStr(xItems(9))
        Else
            xSheet.Cells(arg_row, Col담당자).Text = ""
        End If

        ' The cell is unlocked before it is filled, so every call starts editable; the fully
        ' matched branch at the end locks it again.
        xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Locked = False

        ' An empty item 10 means no value came with the match, so the default is taken from
        ' MatchingItems according to the rb여신 mode.
        If xItems(10) = "" Then
            If rb여신.Checked Then
                SetMatchingDefault(CInt(MatchingItems(0)), arg_row)
            Else
                SetMatchingDefault(CInt(MatchingItems(1)), arg_row)
            End If
        Else
            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = xItems(10)
        End If

        ' Voucher columns are touched only in rb여신 mode. Item 12 is written back as its numeric
        ' value, not as the raw text, and both voucher cells are cleared when it is not positive.
        If rb여신.Checked Then
            If util.drVAL(xItems(12), True) > 0 Then
                xSheet.Cells(arg_row, Col전표번호).Text = xItems(11)
                xSheet.Cells(arg_row, Col담당자전표번호).Text = CStr(util.drVAL(xItems(12), True))
            Else
                xSheet.Cells(arg_row, Col전표번호).Text = ""
                xSheet.Cells(arg_row, Col담당자전표번호).Text = ""
            End If
        End If

        ' The branches are tested in order and the first true one wins. An empty first cell or an
        ' empty Col거래처명 gives orange-red, a different empty cell gives blue, and only a row
        ' passing all three checks is treated as fully matched.
        If xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = "" Then
            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            If rb여신.Checked Then
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            Else
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            End If
        ElseIf xSheet.Cells(arg_row, Col거래처명).Text = "" Then
            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            If rb여신.Checked Then
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            Else
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.OrangeRed
            End If
        ElseIf xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Text = "" Then
            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.Blue
            If rb여신.Checked Then
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.Blue
            Else
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = Color.Blue
            End If
        Else
            ' Columns 10 to the last one get BackColor1 first, and then columns 0 to Col담당자지급액 are
            ' reset. Where the two ranges overlap, the second loop decides the final colour, so
            ' the order of these loops matters.
            For i = 10 To xSheet.ColumnCount - 1
                xSheet.Cells(arg_row, i).BackColor = BackColor1
            Next

            For i = 0 To Col담당자지급액
                xSheet.Cells(arg_row, i).BackColor = ColorTranslator.FromHtml("")
            Next

            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = SystemColors.ControlText
            If rb여신.Checked Then
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = SystemColors.ControlText
            Else
                xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).ForeColor = SystemColors.ControlText
            End If

            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).BackColor = Color.White
            ' Locking the cell here keeps a fully matched value from being edited in the grid.
            xSheet.Cells(arg_row, MatchingCol.pos("", True, True)).Locked = True
        End If

    End Sub

    Private Sub btn받을카드매칭_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn받을카드매칭.Click

        Dim z, i As Integer
        Dim dMatchedYN As Boolean
        Dim XXX As Boolean

        Dim MsgBodyString As String

        ' An empty grid ends the handler before the counters are reset or any message is shown.
        If fpS.RowCount = 0 Then Exit Sub

        SameCustMatchCnt = 0

        SameCustYN = False

        If chk다중선택.Checked Then
                ' 1. 항목 선택 확인
                For i = 0 To fpS.RowCount - 1
                    ' XXX becomes true if any row's Col_C tick is set; with no tick, the handler
                    ' warns and stops before changing the cursor.
                    If fpS.Cells(i, MatchingCol.pos(Col_C, True, True)).Value = True Then XXX = True
                Next

                If XXX = False Then
                    MsgBox("카드매칭 할 항목을 선택하세요!!")
                    Exit Sub
                End If

                Me.Cursor = Cursors.WaitCursor
                ' z is an Integer, so the percentage is rounded. For example, Value 3 and Maximum
                ' 8 give 37.5, which is shown as 38%.
                z = JProgressBar.Value / JProgressBar.Maximum * 100
                lbPer.Text = z.ToString & "%"

            ' Maximum grows by RowCount - 1 on each click so that the PerformStep calls in the
            ' loop below stay within range. For example, a Maximum of 100 with 5 rows becomes 104.
            JProgressBar.Maximum = JProgressBar.Maximum + (fpS.RowCount - 1)
            For i = 0 To fpS.RowCount - 1
                JProgressBar.PerformStep()
                z = JProgressBar.Value / JProgressBar.Maximum * 100
                lbPer.Text = z.ToString & "%"

                If fpS.Cells(i, MatchingCol.pos(Col_C, True, True)).Value = True Then
                    dMatchedYN = False
                    ' A row is skipped when its 책임부서 is neither 대리점 nor 대리점관리, when 매칭구분 equals 1,
                    ' or when Col구분 already has text. A blank or non-numeric 매칭구분 reads as 0.
                    If (fpS.Cells(i, MatchingCol.pos(Col_책임부서, True, True)).Text <> "대리점" And _
                        fpS.Cells(i, MatchingCol.pos(Col_책임부서, True, True)).Text <> "대리점관리") OrElse _
                        Val(fpS.Cells(i, MatchingCol.pos(Col_매칭구분, True, True)).Text) = 1 OrElse _
                        fpS.Cells(i, Col구분).Text <> "" Then

                        ' Skipped rows are unticked so that only the rows passed to CardMatchRow
                        ' remain ticked.
                        fpS.Cells(i, MatchingCol.pos(Col_C, True, True)).Value = False
                        dMatchedYN = True
                    End If

                    If dMatchedYN = False Then
                        CardMatchRow(i)
                    Else
                        fpS.Cells(i, MatchingCol.pos(Col_C, True, True)).Value = False
                    End If
                End If
            Next

            ' Clears the header tick cell so it matches the rows that were just unticked.
            fpS.ColumnHeader.Cells(1, 0).Value = False
            Me.Cursor = Cursors.Default



            AfterMultiMatch()
        Else
            ' The single-row path applies the same skip test to the active row only, with an empty
            ' Then branch for skipped rows.
            If (fpS.Cells(fpS.ActiveRowIndex, MatchingCol.pos(Col_책임부서, True, True)).Text <> "대리점" And _
                    fpS.Cells(fpS.ActiveRowIndex, MatchingCol.pos(Col_책임부서, True, True)).Text <> "대리점관리") Or _
                    Val(fpS.Cells(fpS.ActiveRowIndex, MatchingCol.pos(Col_매칭구분, True, True)).Text) = 1 Or _
                    fpS.Cells(fpS.ActiveRowIndex, Col구분).Text <> "" Then

            Else
                CardMatchRow(fpS.ActiveRowIndex)
            End If

        End If

        ' The result message is shown after both paths, using the count and the SameCustYN flag
        ' left by the matching calls.
        If SameCustMatchCnt > 0 Then
            If SameCustYN Then
                MsgBodyString = "매입사-거래처 매칭건수 --> " & SameCustMatchCnt.ToString & "건" & vbNewLine & _
                                         vbNewLine & "미매칭건(매입보류거래처)은 직접매칭하시거나 신규계정등록 후 계정코드 재조회를 하시기바랍니다!!"

                MsgBox(MsgBodyString)
            Else
                MsgBodyString = "대리점전표 매칭건수 --> " & SameCustMatchCnt.ToString & "건" & vbNewLine & _
                                         vbNewLine & "미매칭건은 직접매칭하시거나 신규계정등록 후 계정코드 재조회를 하시기바랍니다!!"

                MsgBox(MsgBodyString)
            End If
        Else
            MsgBox("매칭건이 없습니다!!!")
        End If
    End Sub

    Private Sub fp_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ComboCloseUp

        Dim arg_row, arg_col As Object
        Dim xBookName As String
        Dim xColBackColor As Color

        arg_row = fp.ActiveSheet.ActiveRowIndex
        arg_col = fp.ActiveSheet.ActiveColumnIndex

        w_CustName = fpS.Cells(arg_row, MatchingCol.pos(Col_거래처, True, True)).Text

        ' A changed 거래처 invalidates the previous match, so the 구분, name and staff cells are
        ' cleared before the row is relocked.
        If w_BefCustName <> w_CustName Then

            fpS.Cells(arg_row, Col구분).Text = ""
            fpS.Cells(arg_row, Col거래처명).Text = ""
            fpS.Cells(arg_row, MatchingCol.pos("", True, True)).Text = ""
            fpS.Cells(arg_row, MatchingCol.pos("", True, True)).Text = ""
            fpS.Cells(arg_row, Col담당자).Text = ""
            fpS.Cells(arg_row, Col담당자명).Text = ""
        End If

        xBookName = fpS.Cells(arg_row, MatchingCol.pos(Col_책임부서, True, True)).Text

        ' For 대리점 rows, 거래처명 and 담당자명 stay editable while 구분, 담당자 and 매칭구분 are locked, and focus
        ' moves to Col구분. xColBackColor is never assigned, so these cells receive the default
        ' Color value.
        If xBookName = "대리점" OrElse xBookName = "대리점관리" Then

            fpS.Cells(arg_row, Col구분).Locked = True
            fpS.Cells(arg_row, Col구분).BackColor = xColBackColor

            fpS.Cells(arg_row, Col거래처명).Locked = False
            fpS.Cells(arg_row, Col거래처명).BackColor = xColBackColor

            fpS.Cells(arg_row, Col담당자명).Locked = False
            fpS.Cells(arg_row, Col담당자명).BackColor = xColBackColor

            fpS.Cells(arg_row, Col담당자).Locked = True
            fpS.Cells(arg_row, Col담당자).BackColor = xColBackColor

            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).Locked = True
            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).BackColor = BackColor2

            fpS.SetActiveCell(arg_row, Col구분)
            fpS.AddSelection(arg_row, Col구분, 1, 1)


        ElseIf xBookName = "매입사" Then

            fpS.Cells(arg_row, Col구분).Locked = True
            fpS.Cells(arg_row, Col구분).BackColor = BackColor2

            fpS.Cells(arg_row, Col거래처명).Locked = True
            fpS.Cells(arg_row, Col거래처명).BackColor = BackColor2

            fpS.Cells(arg_row, Col담당자명).Locked = True
            fpS.Cells(arg_row, Col담당자명).BackColor = BackColor2

            fpS.Cells(arg_row, Col담당자).Locked = True
            fpS.Cells(arg_row, Col담당자).BackColor = BackColor2

            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).Locked = False
            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).BackColor = xColBackColor

            fpS.SetActiveCell(arg_row, MatchingCol.pos(Col_매칭구분, True, True))
            fpS.AddSelection(arg_row, MatchingCol.pos(Col_매칭구분, True, True), 1, 1)
        ElseIf xBookName = "" Then

            fpS.Cells(arg_row, Col구분).Locked = False
            fpS.Cells(arg_row, Col구분).BackColor = xColBackColor

            fpS.Cells(arg_row, Col거래처명).Locked = False
            fpS.Cells(arg_row, Col거래처명).BackColor = xColBackColor

            fpS.Cells(arg_row, Col담당자명).Locked = True
            fpS.Cells(arg_row, Col담당자명).BackColor = BackColor2

            fpS.Cells(arg_row, Col담당자).Locked = True
            fpS.Cells(arg_row, Col담당자).BackColor = BackColor2

            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).Locked = False
            fpS.Cells(arg_row, MatchingCol.pos(Col_매칭구분, True, True)).BackColor = xColBackColor

            fpS.SetActiveCell(arg_row, Col구분)
            fpS.AddSelection(arg_row, Col구분, 1, 1)

        End If

        ' Runs for every 책임부서 value, including ones that match no branch above and so leave the
        ' locks unchanged.
        AfterBookChange()

    End Sub

    ''' <summary>
    ''' The end result is that the voucher columns are visible only when the box is unchecked and
    ''' config.xID equals one of the two listed IDs; in every other case they are hidden.
    ''' </summary>
    Private Sub chk전표입력숨기기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk전표입력숨기기.CheckedChanged
        If chk전표입력숨기기.Checked = False Then

            fpS.Columns(MatchingCol.pos(Col_전표번호, True, True), fpS.Columns.Count - 1).Visible = True
            If config.xID = "D0000001" Or config.xID = "D0000002" Then
                fpS.Columns(MatchingCol.pos(Col_전표번호, True, True), fpS.Columns.Count - 1).Visible = True
            Else
                fpS.Columns(MatchingCol.pos(Col_전표번호, True, True), fpS.Columns.Count - 1).Visible = False
            End If

        Else
            fpS.Columns(MatchingCol.pos(Col_전표번호, True, True), fpS.Columns.Count - 1).Visible = False
        End If

    End Sub

End Class
