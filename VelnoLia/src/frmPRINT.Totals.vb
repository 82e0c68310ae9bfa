Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports VelnoLia.util

Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

    '인쇄 자료 구성을 위한 변수

#Region "DrMonitor Topic Function"
    ''' <summary>
    ''' Walks the rows of fpS once and inserts total rows in place. For the first PR_EA columns
    ''' whose PR_F(I, 4) is non-empty, it sums the cell values through drVAL into a group total and
    ''' a grand total. With is소계 true, consecutive rows with equal text in column pos소계 form a
    ''' group. PR_F is read from index 1 to PR_EA.
    ''' </summary>
    Public Sub P합계표시(ByVal PR_EA As Integer, ByVal pos소계 As Integer, ByVal is소계 As Boolean, ByVal PR_F(,) As Object)
        Dim I As Integer
        Dim lLOOP As Integer
        Dim k As Integer
        Dim aTEMP As Object
        Dim 월합계() As Decimal
        Dim 총합계() As Decimal
        Dim 전일 As Object
        Dim 현일 As Object
        ReDim 월합계(PR_EA)
        ReDim 총합계(PR_EA)

        ' An empty sheet gets no totals and no grand-total row.
        If fpS.RowCount = 0 Then Exit Sub

        lLOOP = 0
        If is소계 = True Then
            전일 = fpS.Cells(lLOOP, pos소계).Text
            현일 = fpS.Cells(lLOOP, pos소계).Text
        End If

' Label-driven loop over lLOOP. Inserted rows raise RowCount, so the end test rereads it on every
' pass instead of using a fixed For bound.
L10:
        ' k counts the rows in the current group.
        k += 1
        For I = 1 To PR_EA
            aTEMP = fpS.Cells(lLOOP, I - 1).Text
            If PR_F(I, 4) <> "" Then
                월합계(I) += drVAL(aTEMP, True)
                총합계(I) += drVAL(aTEMP, True)
            End If
        Next I

        If is소계 = True Then
            ' Peeks at the next row's key. On the last row 현일 keeps its old value, so the
            ' row-count test below is what closes the final group.
            If lLOOP + 1 <= (fpS.RowCount - 1) Then
                현일 = fpS.Cells(lLOOP + 1, pos소계).Text
            End If
        End If

        ' Example: keys A, A, B in rows 0–2. At row 1 the next key B differs and k is 2, so two
        ' rows are inserted at 2–3 and row 2 gets A's subtotal. lLOOP ends on 3, so the increment
        ' lands on B, now at row 4, and row 3 stays blank as a spacer. At row 4, the last row, k
        ' is 1, so only a thin border is drawn.
        If ((is소계 = True) And (((lLOOP + 1) > (fpS.RowCount - 1)) OrElse (전일 <> 현일))) Then
            If k > 1 Then
                ' Adds the subtotal row plus one blank row after it.
                fpS.Rows.Add(lLOOP + 1, 2)
                lLOOP += 1
                ' A thick top border marks the subtotal row.
                fpS.Cells(lLOOP, 0, lLOOP, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)
                For I = 1 To PR_EA
                    If PR_F(I, 4) <> "" Then
                        fpS.Cells(lLOOP, I - 1).Text = TRG(월합계(I), xxPICGUM, L20)
                    End If
                Next I
                ' Label in column 0 is L10 joined with the group's key text.
                fpS.Cells(lLOOP, 0).Text = L10 & 전일
                lLOOP += 1
                'rows 늘린다
            Else
                ' A one-row group gets no subtotal row, only a thin bottom border to separate it
                ' from the next group.
                fpS.Cells(lLOOP, 0, lLOOP, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
            End If

            ' Group sums restart after every group, including one-row groups whose sum is never
            ' shown.
            ReDim 월합계(PR_EA)
            전일 = 현일
            k = 0
        End If

        lLOOP += 1
        If lLOOP <= fpS.RowCount - 1 Then GoTo L10 'for문

        ' The grand total goes below every row, inserted ones included. Subtotal rows were skipped
        ' by lLOOP, so they never entered 총합계.
        fpS.RowCount += 1
        lLOOP = fpS.RowCount - 1
        fpS.Cells(lLOOP, 0, lLOOP, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)
        For I = 1 To PR_EA
            If PR_F(I, 4) <> "" Then
                fpS.Cells(lLOOP, I - 1).Text = TRG(총합계(I), xxPICGUM, L30)
            End If
        Next I
        fpS.Cells(lLOOP, 0).Text = L40
        ' When config.xTEST is false, columns past PR_EA are dropped from the sheet.
        If config.xTEST = False Then fpS.ColumnCount = PR_EA 'TEST
    End Sub

    ''' <summary>
    ''' Appends one total row under the given sheet, covering rows nStartRow to the end. Column j is
    ''' described by spFIELD row j. Accumulation depends on spFIELD(j, 2) matching L90 (sum) or L100
    ''' (sum and count). Output writes a sum where it matches L60 and an average (sum / count) where
    ''' it matches L70.
    ''' </summary>
    Public Sub P합계출력(ByVal fpS As FarPoint.Win.Spread.SheetView, Optional ByVal nStartRow As Integer = 0)
        Dim i, j As Integer

        Dim 합계() As Decimal, 건수() As Decimal

        ' One slot per spFIELD row, indexed like sheet columns from 0. spFIELD must be assigned
        ' before the call, or GetUpperBound fails on Nothing.
        ReDim 합계(spFIELD.GetUpperBound(0))
        ReDim 건수(spFIELD.GetUpperBound(0))

        For i = nStartRow To fpS.RowCount - 1
            For j = 0 To spFIELD.GetUpperBound(0)
                If spFIELD(j, 2) = L90 Then
                    합계(j) = 합계(j) + drVAL(fpS.Cells(i, j).Text, True)
                ElseIf spFIELD(j, 2) = L100 Then
                    합계(j) = 합계(j) + drVAL(fpS.Cells(i, j).Text, True) : 건수(j) = 건수(j) + 1
                End If
            Next
        Next i

        fpS.RowCount += 1
        i = fpS.RowCount - 1
        fpS.Cells(i, 0, i, fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        ' Starts at column 1 because column 0 receives the label L140.
        For j = 1 To spFIELD.GetUpperBound(0)
            If spFIELD(j, 2) = L60 Then
                ' Columns whose format spFIELD(j, 1) equals xxPICGUM are formatted with TRG; all
                ' others use TRA.
                If spFIELD(j, 1) = xxPICGUM Then
                    fpS.Cells(i, j).Text = TRG(합계(j), spFIELD(j, 1), L110)
                Else
                    fpS.Cells(i, j).Text = TRA(합계(j), spFIELD(j, 1), L120, -1, -1)
                End If
                fpS.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ElseIf (spFIELD(j, 2) = L70) And (건수(j) > 0) Then
                fpS.Cells(i, j).Text = TRA(합계(j) / 건수(j), spFIELD(j, 1), L130, -1, -1)
                fpS.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            End If
        Next j
        fpS.Cells(i, 0).Text = L140
    End Sub

    ''' <summary>
    ''' Inserts up to three nested levels of subtotal rows, plus a final grand-total row, into fps
    ''' from nStartRow on. The keys come from the columns returned by pos(L30), pos(L40) and
    ''' pos(L50). Each level fires when its own key differs between the current and next row, or at
    ''' the last row. is건계, is일계 and is월계 switch each level's rows on. is한건소계표시 shows one-row
    ''' groups. is빈줄삽입 chooses a blank spacer row over a bottom border.
    ''' </summary>
    Public Sub P일계월계(ByVal fps As FarPoint.Win.Spread.SheetView _
                            , ByVal is건계 As Boolean _
                            , ByVal is일계 As Boolean _
                            , ByVal is월계 As Boolean _
                            , Optional ByVal nStartRow As Integer = 0 _
                            , Optional ByVal is한건소계표시 As Boolean = False _
                            , Optional ByVal is빈줄삽입 As Boolean = True)

        Dim i As Integer, j As Integer, nCount As Integer

        Dim b As Boolean

        Dim 건계() As Decimal
        Dim 건수() As Decimal

        ' Sums and counts are kept per group (건계/건수), per day (총계/총건수), per month (총합계/총총계) and
        ' for all rows (전체합계/전체건수). Each pair is reset only when its own level breaks.
        Dim 총합계() As Decimal
        Dim 총건수() As Decimal
        Dim 총계() As Decimal
        Dim 총총계() As Decimal
        Dim 전체합계() As Decimal
        Dim 전체건수() As Decimal

        Dim 데이터수 As Integer
        Dim fldCnt As Integer

        Dim 건계기준 As Object

        Dim 일계기준 As Object

        Dim 월계기준 As Object

        Dim 전건기준 As Object
        Dim 전일기준 As Object
        Dim 전월기준 As Object

        ' Arrays get fldCnt+1 slots, but only indexes 0 to fldCnt-1 are used.
        fldCnt = spFIELD.GetUpperBound(0) + 1

        ReDim 총합계(fldCnt)
        ReDim 총건수(fldCnt)

        ReDim 총계(fldCnt)
        ReDim 총총계(fldCnt)

        ReDim 건계(fldCnt)
        ReDim 건수(fldCnt)

        ReDim 전체합계(fldCnt)
        ReDim 전체건수(fldCnt)

        b = False

        ' With no rows at or after nStartRow there is nothing to total, and no grand-total row is
        ' added.
        If fps.RowCount = 0 Or fps.RowCount <= nStartRow Then Exit Sub

        데이터수 = pos체크(L10, False)

        ' Current keys (건계기준 and its partners) and next-row keys (전건기준 and its partners) all start
        ' from the first row, so nothing breaks before data is read.
        i = nStartRow

        건계기준 = fps.Cells(i, pos(L30, True)).Text
        일계기준 = fps.Cells(i, pos(L40, True)).Text
        월계기준 = fps.Cells(i, pos(L50, True)).Text
        전건기준 = fps.Cells(i, pos(L30, True)).Text
        전일기준 = fps.Cells(i, pos(L40, True)).Text
        전월기준 = fps.Cells(i, pos(L50, True)).Text

' Label loop. i also steps over rows inserted below, and the end test rereads RowCount.
L10:
        nCount += 1

        For j = 0 To fldCnt - 1  '스프레드 상세내역 필드수만큼...

            ' Only L60/L70 columns are counted, and cells spanning more than one column are
            ' skipped.
            If (spFIELD(j, 2) = L60 Or spFIELD(j, 2) = L70) And fps.Cells(i, j).ColumnSpan = 1 Then

                ' If pos체크 found a column (not -1) and this row's cell there reads L120,
                ' accumulation for the column is skipped. The test is the same for every j, so the
                ' whole row is left out of all sums and counts.
                If 데이터수 > -1 Then
                    If (fps.Cells(i, 데이터수).Text = L120) Then GoTo L50
                End If

                Dim aTEMP As Decimal
                aTEMP = drVAL(fps.Cells(i, j).Text, True)

                총합계(j) += aTEMP
                총계(j) += aTEMP
                건계(j) += aTEMP
                전체합계(j) += aTEMP

                총건수(j) += 1
                총총계(j) += 1
                건수(j) += 1
                전체건수(j) += 1

            End If

L50:

        Next j

        '소계 및 총계 셋팅
        If (i + 1) <= fps.RowCount - 1 Then
            전건기준 = fps.Cells(i + 1, pos(L30, True)).Text
            전일기준 = fps.Cells(i + 1, pos(L40, True)).Text
            전월기준 = fps.Cells(i + 1, pos(L50, True)).Text
        End If

        ' b marks the last row, which closes every open level.
        b = ((i + 1) > (fps.RowCount - 1))

        If b = True OrElse 건계기준 <> 전건기준 OrElse 일계기준 <> 전일기준 OrElse 월계기준 <> 전월기준 Then
            ' A one-row group gets a subtotal only when is한건소계표시 is true.
            If (is한건소계표시 = True OrElse nCount > 1) Then
                If is건계 = True Then

                    ' Inserts after the current row and moves i onto the new row, so the i += 1 at
                    ' the loop's end reaches the next original row.
                    fps.Rows.Add(i + 1, 1)
                    i = i + 1
                    fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)

                    For j = 0 To fldCnt - 1
                        If spFIELD(j, 2) = L60 Then
                            fps.Cells(i, j).Text = TRA(건계(j), spFIELD(j, 1), L150, -1, -1).Trim
                            fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        ElseIf spFIELD(j, 2) = L70 Then
                            '평균산출표시
                            If (건수(j) > 0) Then
                                fps.Cells(i, j).Text = TRA(건계(j) / 건수(j), spFIELD(j, 1), L130, -1, -1).Trim
                                fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                            End If
                        End If
                    Next j

                    ' When cfg숫자(CF_BASIS, XLS04, "") returns 1, total rows are drawn in red.
                    If cfg숫자(CF_BASIS, XLS04, "") = 1 Then fps.Rows(i).ForeColor = Color.Red

                    ' Label is L160 plus the group key, spanning columns 0 and 1.
                    fps.Cells(i, 0).Text = L160 & 건계기준
                    fps.Cells(i, 0).ColumnSpan = 2

                    ' When the day continues, the group row is set off by a spacer or a border.
                    ' When the day ends, the day row follows directly.
                    If b = False And 일계기준 = 전일기준 Then
                        If is빈줄삽입 = True Then
                            fps.Rows.Add(i + 1, 1)
                            i = i + 1
                        Else
                            fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, True)
                        End If
                    End If

                End If
            End If

            ' This check does not depend on is일계, so day sums are reset at each day change even
            ' when no day row is shown.
            If b = True OrElse 일계기준 <> 전일기준 OrElse 월계기준 <> 전월기준 Then
                If is일계 = True Then

                    fps.Rows.Add(i + 1, 1)
                    i = i + 1
                    fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)

                    For j = 0 To fldCnt - 1
                        If spFIELD(j, 2) = L60 Then
                            fps.Cells(i, j).Text = TRA(총계(j), spFIELD(j, 1), L180, -1, -1).Trim
                            fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        ElseIf spFIELD(j, 2) = L70 Then
                            '평균산출표시
                            If 총건수(j) > 0 Then
                                fps.Cells(i, j).Text = TRA(총계(j) / 총건수(j), spFIELD(j, 1), L130, -1, -1).Trim
                                fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                            End If
                        End If

                    Next j

                    If cfg숫자(CF_BASIS, XLS04, "") = 1 Then fps.Rows(i).ForeColor = Color.Red

                    fps.Cells(i, 0).Text = L190 & 일계기준
                    fps.Cells(i, 0).ColumnSpan = 2

                    ' Same spacer-or-border rule as for groups, judged on the month key.
                    If b = False And 월계기준 = 전월기준 Then
                        If is빈줄삽입 = True Then
                            fps.Rows.Add(i + 1, 1)
                            i = i + 1
                        Else
                            fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, True)
                        End If
                    End If

                End If

                총계 = New Decimal(fldCnt) {}
                총건수 = New Decimal(fldCnt) {}

                일계기준 = 전일기준

            End If

            ' Same pattern at month level: the row appears only with is월계, but the month sums
            ' reset at every month change.
            If b = True OrElse 월계기준 <> 전월기준 Then
                If is월계 = True Then

                    fps.Rows.Add(i + 1, 1)
                    i = i + 1
                    fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)

                    For j = 0 To fldCnt - 1
                        If spFIELD(j, 2) = L60 Then
                            fps.Cells(i, j).Text = TRA(총합계(j), spFIELD(j, 1), L200, -1, -1).Trim
                            fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                        ElseIf spFIELD(j, 2) = L70 Then
                            '평균산출표시
                            If 총총계(j) > 0 Then
                                fps.Cells(i, j).Text = TRA(총합계(j) / 총총계(j), spFIELD(j, 1), L130, -1, -1).Trim
                                fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                            End If
                        End If

                    Next j

                    If cfg숫자(CF_BASIS, XLS04, "") = 1 Then fps.Rows(i).ForeColor = Color.Red

                    fps.Cells(i, 0).Text = L210 & 월계기준
                    fps.Cells(i, 0).ColumnSpan = 2

                    ' A spacer or border follows the month row except after the last data row.
                    If b = False Then
                        If is빈줄삽입 = True Then
                            fps.Rows.Add(i + 1, 1)
                            i = i + 1
                        Else
                            fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, True)
                        End If
                    End If

                End If

                총합계 = New Decimal(fldCnt) {}
                총총계 = New Decimal(fldCnt) {}

                월계기준 = 전월기준
            End If

            ' Group sums reset on every group break, whether or not a subtotal row was written.
            ReDim 건계(fldCnt)
            ReDim 건수(fldCnt)

            건계기준 = 전건기준

            ' Restarts the row count for the next group.
            nCount = 0
        End If

        i += 1

        If i <= fps.RowCount - 1 Then GoTo L10

        ' The grand total is appended below everything. It averages with 전체건수, so rows excluded by
        ' the L120 test do not lower the result.
        fps.RowCount += 1
        i = fps.RowCount - 1

        fps.Cells(i, 0, i, fps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
        For j = 0 To fldCnt - 1
            If spFIELD(j, 2) = L60 Then
                ' As in P합계출력, xxPICGUM columns use TRG and all others use TRA.
                If spFIELD(j, 1) = xxPICGUM Then
                    fps.Cells(i, j).Text = TRG(전체합계(j), spFIELD(j, 1), L170).Trim
                Else
                    fps.Cells(i, j).Text = TRA(전체합계(j), spFIELD(j, 1), L180, -1, -1).Trim
                End If
                fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ElseIf spFIELD(j, 2) = L70 Then
                '평균산출표시
                If 전체건수(j) > 0 Then
                    fps.Cells(i, j).Text = TRA(전체합계(j) / 전체건수(j), spFIELD(j, 1), L130, -1, -1).Trim
                    fps.Cells(i, j).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                End If
            End If
        Next j

        If cfg숫자(CF_BASIS, XLS04, "") = 1 Then fps.Rows(i).ForeColor = Color.Red

        ' Grand-total label, spanning columns 0 and 1 like the subtotal labels.
        fps.Cells(i, 0).Text = L220
        fps.Cells(i, 0).ColumnSpan = 2
    End Sub
#End Region

#Region "menu&toolbar"
    ''' <summary>
    ''' F2 and F3 call the click handlers directly, and only while the matching button is enabled,
    ''' so a hotkey never runs what its button disallows. Escape closes the form.
    ''' </summary>
    Private Sub frmPRINT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F2
                If bt즉시인쇄.Enabled = True Then bt즉시인쇄_Click(sender, e)
            Case System.Windows.Forms.Keys.F3
                If bt미리보기.Enabled = True Then bt미리보기_Click(sender, e)
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Selects this item alone, then passes index 0 to cfg under key L10.
    ''' </summary>
    Private Sub ctm표준포맷_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm표준포맷.Click
        ctm표준포맷.Checked = True
        ctm수치포맷.Checked = False
        ctm표준포맷2_xml엑셀.Checked = False
        ctmCSV포맷.Checked = False
        ctm엑셀원본포맷.Checked = False
        ctm엑셀원본포맷헤더.Checked = False

        cfg(L10, 0)

    End Sub

    ''' <summary>
    ''' Selects this item alone, then passes index 1 to cfg under key L10.
    ''' </summary>
    Private Sub ctm수치포맷_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm수치포맷.Click
        ctm표준포맷.Checked = False
        ctm수치포맷.Checked = True
        ctm표준포맷2_xml엑셀.Checked = False
        ctmCSV포맷.Checked = False
        ctm엑셀원본포맷.Checked = False
        ctm엑셀원본포맷헤더.Checked = False

        cfg(L10, 1)

    End Sub

    ''' <summary>
    ''' Selects this item alone, then passes index 2 to cfg under key L10.
    ''' </summary>
    Private Sub ctm표준포맷2_xml엑셀_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm표준포맷2_xml엑셀.Click
        ctm표준포맷.Checked = False
        ctm수치포맷.Checked = False
        ctm표준포맷2_xml엑셀.Checked = True
        ctmCSV포맷.Checked = False
        ctm엑셀원본포맷.Checked = False
        ctm엑셀원본포맷헤더.Checked = False

        cfg(L10, 2)

    End Sub

#End Region

End Class
