' Updates stored amounts through OleDb commands and reshapes the fpS grid for printing. pos and
' pos체크 turn a field name into a column index across spFIELD and then spEXTEND. P집계변환 collapses
' rows that share a key column into one row with summed fields. P합계표시 inserts subtotal,
' running-total and grand-total rows. Both grid routines read spFIELD(ii, 2) to choose which
' columns are summed, averaged or maximised, and spFIELD(ii, 1) to choose formatting; totals are
' parsed from the text the cells currently display.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmPRINT
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one row id for year sYY and the given gno and bno, then writes gubun and clears
    ''' bigo on that row; when the lookup yields 0 or less, nothing is written.
    ''' </summary>
    Private Sub UpdateItemAmount(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal sValue As String, ByVal sYY As String, ByVal nBno As Integer, ByVal nKind As Integer, ByVal nGno As Integer, ByVal nAmount As Decimal)
        Dim n급여종류 As Integer
        Dim r1 As OleDb.OleDbCommand
        Dim sSUB, s1 As String
        Dim nARR(5) As Integer
        ' Kinds 13, 2, 4, 16, 18 and 20 use the SUB table and all other kinds use ACT; a
        ' util.ASCAN result above -1 counts as found.
        nARR(0) = 13 : nARR(1) = 2 : nARR(2) = 4 : nARR(3) = 16 : nARR(4) = 18 : nARR(5) = 20
        If util.ASCAN(nARR, nKind) > -1 Then
            sSUB = "SUB"
        Else
            sSUB = "ACT"
        End If
        s1 = "SELECT id FROM " & sSUB & " WHERE yy=? AND gno=" & nGno & " AND bno=" & nBno
        r1 = cn.CreateCommand
        r1.CommandText = s1
        ' Only yy is bound; OleDb matches ? placeholders by position, so the name given here has
        ' no effect.
        r1.Parameters.AddWithValue("?", sYY)
        n급여종류 = Convert.ToInt32(util.NullToNum(r1.ExecuteScalar()))
        ' Cleared because the UPDATE texts below have no placeholders, and the command is reused
        ' for them.
        r1.Parameters.Clear()
        If n급여종류 > 0 Then
            If nKind = 13 Or nKind = 21 Then
                ' gubun receives sValue's text immediately followed by nAmount's text, with no
                ' separator between them.
                r1.CommandText = "UPDATE " & sSUB & " SET gubun=" & sValue & nAmount & " WHERE id=" & n급여종류
                r1.ExecuteNonQuery()
            Else
                r1.CommandText = "UPDATE " & sSUB & " SET gubun=" & sValue & nAmount & " WHERE id=" & n급여종류
                r1.ExecuteNonQuery()
            End If
            ' bigo is reset on the same id, and only after the amount UPDATE has run without
            ' throwing.
            r1.CommandText = "UPDATE " & sSUB & " SET bigo='' WHERE id=" & n급여종류
            r1.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Chooses one ACT column from nKind and the config settings, then writes nAmount into row nID;
    ''' any combination that matches no branch leaves sUPD empty, and no command runs.
    ''' </summary>
    Private Sub UpdateActAmount(ByVal cn As System.Data.OleDb.OleDbConnection, ByVal s구분 As String, ByVal nKind As Integer, ByVal nID As Integer, ByVal nAmount As Decimal)
        Dim sUPD As String = ""
        Dim r1 As OleDb.OleDbCommand
        ' A 차감 entry is stored negated, so 500 becomes -500 and can then reach the gita branch
        ' below.
        If s구분 = "차감" Then nAmount = nAmount * -1
        ' Tested before the general kind list, so with cfgFWORK 31 a negative kind-3 amount goes
        ' to gita instead of gougi.
        If nKind = 3 And nAmount < 0 And config.cfgFWORK = 31 Then
            sUPD = "gita =" & nAmount
        ElseIf nKind = 1 Or nKind = 3 Or nKind = 17 Or nKind = 99 Then
            ' Empty branches write nothing: cfgFWORK 20 skips these kinds, and svBANIB 1 skips
            ' negative amounts.
            If config.cfgFWORK = 20 Then
            ElseIf nAmount < 0 And config.svBANIB = 1 Then
            Else
                sUPD = "gougi =" & nAmount
            End If
        ElseIf nKind = 2 Or nKind = 4 Or nKind = 18 Or nKind = 10 Or nKind = 15 Or nKind = 16 Then
            If config.cfgFWORK = 20 Then
            Else
                sUPD = "haufront =" & nAmount
            End If
        ElseIf nKind = 24 Then
            ' For kind 24 the target column depends on cfgFWORK; kind 25 always writes em.
            If config.cfgFWORK = 31 Then
                sUPD = "puyang=" & nAmount
            Else
                sUPD = "baby=" & nAmount
            End If
        ElseIf nKind = 25 Then
            sUPD = "em=" & nAmount
        End If
        If sUPD <> "" Then
            r1 = cn.CreateCommand
            r1.CommandText = "UPDATE ACT SET " & sUPD & " WHERE id=" & nID
            r1.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Case-insensitive search of column 0 in spFIELD and then spEXTEND; a hit at spEXTEND index i
    ''' is numbered after the last spFIELD index, so with an spFIELD upper bound of 9 the first
    ''' extended entry returns 10.
    ''' </summary>
    Function pos체크(ByVal nStr As String, Optional ByVal Only_spFIELD As Boolean = False) As Integer
        Dim i As Integer
        For i = 0 To spFIELD.GetUpperBound(0)
            If spFIELD(i, 0).ToUpper = nStr.ToUpper Then
                Return i
            End If
        Next

        If Only_spFIELD = True Then
            Return -1
        End If

        For i = 0 To spEXTEND.GetUpperBound(0)
            If spEXTEND(i, 0).ToUpper = nStr.ToUpper Then
                Return spFIELD.GetUpperBound(0) + i + 1
            End If
        Next

        Return -1

    End Function

	''' <summary>
	''' Uses the same numbering as pos체크 and always searches both tables; on a miss it returns -1,
	''' unless the message box is shown and answered Yes, which returns 0.
	''' </summary>
	Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True) As Integer
        Dim i As Integer
        For i = 0 To spFIELD.GetUpperBound(0)
            If spFIELD(i, 0).ToUpper = nStr.ToUpper Then
                Return i
            End If
        Next i

        For i = 0 To spEXTEND.GetUpperBound(0)
            If spEXTEND(i, 0).ToUpper = nStr.ToUpper Then
                Return spFIELD.GetUpperBound(0) + i + 1
            End If
        Next i
        If is오류창표시 = True Then
            If MsgBox("해당하는 POS가 없습니다." & vbCrLf & "pos() 정의를 수정해야 합니다.", vbYesNo, "POS 오류: " & nStr) = MsgBoxResult.Yes Then
                pos = 0
                Exit Function
            End If
        End If
        Return -1
    End Function
    ''' <summary>
    ''' Compacts rows in place: each group's result is written to row n변환, which never passes the
    ''' group's last row i, so rows not yet read are never overwritten.
    ''' </summary>
    Sub P집계변환(ByVal n집계컬럼 As Integer, ByVal n삭제컬럼 As Integer)
        '집계변환: n집계컬럼의 값으로 sort한뒤
        '같은 값을 갖는 건을 집계하여 건수표시및 합계표시(숫자값보유)

        Dim i, ii As Integer
        Dim c비교용, c현재 As Object
        Dim n변환 As Integer
        Dim n건수 As Integer
        Dim d1(n필드수) As Decimal
        Dim d2(n필드수) As Decimal
        ' Exits when the grid is empty or the key column does not exist.
        If fpS.RowCount = 0 Or fpS.ColumnCount <= n집계컬럼 Then Exit Sub

        Dim sInfo(0) As SortInfo
        sInfo(0) = New SortInfo(n집계컬럼, True, System.Collections.Comparer.Default)
        ' Sorting ascending on the key column first makes equal keys adjacent, which the
        ' single-pass grouping below depends on.
        converter정렬(sInfo)

        i = 0
        n변환 = -1
        c비교용 = fpS.Cells(i, n집계컬럼).Text
        c현재 = fpS.Cells(i, n집계컬럼).Text
        Do
            n건수 = n건수 + 1
            For ii = 0 To n필드수 - 1
                If spFIELD(ii, 2) = "합계" Then
                    Dim m1 As Decimal
                    m1 = drVAL(fpS.Cells(i, ii).Text, True)
                    d1(ii) = d1(ii) + m1
                    d2(ii) = d2(ii) + m1
                End If
            Next
            If i + 1 <= fpS.RowCount - 1 Then
                c현재 = fpS.Cells(i + 1, n집계컬럼).Text
            End If
            ' A group ends at the last row or when the next key differs; with keys A, A, B, the
            ' first write happens at row 1 and puts A's sums into row 0.
            If i + 1 > fpS.RowCount - 1 OrElse c비교용 <> c현재 Then
                n변환 = n변환 + 1
                '같은 정보가 지속되지 않으므로 값을 여기서 sp에 보여주어야 함
                For ii = 0 To n필드수 - 1
                    If spFIELD(ii, 2) = "합계" Then
                        fpS.Cells(n변환, ii).Text = TRA(d2(ii), spFIELD(ii, 1), "0", -1, -1)
                    Else
                        ' Columns that are not summed take their text from the group's last row.
                        fpS.Cells(n변환, ii).Text = fpS.Cells(i, ii).Text
                    End If
                Next
                If n건수 > 1 Then
                    ' For a group of three rows, "/3건" is appended to the n삭제컬럼 text; single rows
                    ' keep their text unchanged.
                    fpS.Cells(n변환, n삭제컬럼).Text = fpS.Cells(n변환, n삭제컬럼).Text & "/" & n건수 & "건"
                End If
                ' ReDim without Preserve zeroes the group sums before the next group starts.
                ReDim d2(n필드수)           '합계치 초기화
                c비교용 = c현재
                n건수 = 0
            End If
            i = i + 1
        Loop While i <= fpS.RowCount - 1

        '남는 행이 있으면 삭제
        If n변환 + 1 < fpS.RowCount Then
            ' Rows after the last written group are leftovers; with 5 rows in 2 groups, rows 2 to
            ' 4 are removed.
            fpS.RemoveRows(n변환 + 1, fpS.RowCount - (n변환 + 1))
        End If
    End Sub
	''' <summary>
	''' Accumulates d1 over every row from nStartRow and d2 over the current group. When is소계 is
	''' set, a change in the 소계비교용 column closes the group and inserts a subtotal row plus one more
	''' row, which holds running totals when is누계 is set. A grand total row is always appended at
	''' the end.
	''' </summary>
	Sub P합계표시(ByVal is소계 As Boolean, Optional ByVal is누계 As Boolean = False, Optional ByVal c소계명칭 As String = "소계", Optional ByVal nStartRow As Integer = 0, Optional ByVal is한건소계 As Boolean = False, Optional ByVal SPAN소계 As Integer = 1, Optional ByVal is소계만출력 As Boolean = False)

        Dim i, ii As Integer, n건수 As Integer, n총건수 As Integer
        Dim c비교용, c현재 As Object
		Dim d1(n필드수) As Decimal      '합계
		Dim d2(n필드수) As Decimal      '소계
        Dim d4(n필드수) As Decimal      '평균건수
        Dim d5(n필드수) As Decimal      '소계 평균건수
		Dim stxt As String
		' A configuration value of 1 forces a subtotal even for groups with one row.
		is한건소계 = is한건소계 Or (cfg숫자("보고서환경", "한건소계시소계표시", "") = 1)
		If fpS.RowCount = 0 Or fpS.RowCount <= nStartRow Then Exit Sub
		i = nStartRow
        If is소계 Then
            c비교용 = fpS.Cells(i, pos("소계비교용", True)).Text
            c현재 = fpS.Cells(i, pos("소계비교용", True)).Text
        End If
		Do
            n건수 = n건수 + 1 : n총건수 = n총건수 + 1
            For ii = 0 To n필드수 - 1
                If spFIELD(ii, 2) = "합계" Then
                    Dim m1 As Decimal
                    m1 = drVAL(fpS.Cells(i, ii).Text, True)
                    d1(ii) = d1(ii) + m1
                    d2(ii) = d2(ii) + m1

                ElseIf spFIELD(ii, 2) = "평균" Then
                    Dim m1 As Decimal
                    m1 = drVAL(fpS.Cells(i, ii).Text, True)
                    d1(ii) = d1(ii) + m1
                    d2(ii) = d2(ii) + m1
                    ' 평균 keeps a per-column row count beside the sum, and that count becomes the
                    ' divisor later.
                    d4(ii) += 1
                    d5(ii) += 1
                ElseIf spFIELD(ii, 2) = "최대" Then
                    Dim m1 As Decimal
                    m1 = drVAL(fpS.Cells(i, ii).Text, True)
                    ' 최대 takes the first row's value (count equal to 1) as its seed, so negative
                    ' values are not beaten by the zeroed array; after that, only larger values
                    ' replace it.
                    If n총건수 = 1 OrElse m1 > d1(ii) Then d1(ii) = m1
                    If n건수 = 1 OrElse m1 > d2(ii) Then d2(ii) = m1
				End If
			Next
            If is소계 Then
                If i + 1 <= fpS.RowCount - 1 Then
                    c현재 = fpS.Cells(i + 1, pos("소계비교용", True)).Text
                End If
            End If
			If is소계 Then
                If i + 1 > fpS.RowCount - 1 OrElse c비교용 <> c현재 Then
                    ' Subtotals are written for groups of two or more rows, or for every group
                    ' when is한건소계 or is소계만출력 is set.
                    If n건수 > 1 Or is한건소계 Or is소계만출력 = True Then
                        '두건이상의 경우만 소계를 표시한다.
                        fpS.Rows.Add(i + 1, 2)
                        ' Moving i onto the inserted rows keeps the loop from reading them as
                        ' data; the loop's own increment then steps past the last inserted row.
                        i = i + 1
                        If is소계만출력 = False Then
                            fpS.Cells(i, 0, i, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
                            fpS.Cells(i + 1, 0, i + 1, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)
                        End If
                        For ii = 0 To n필드수 - 1
                            If spFIELD(ii, 2) = "합계" Or spFIELD(ii, 2) = "최대" Then
                                If spFIELD(ii, 1) = xxPICGUM Then
                                    fpS.Cells(i, ii).Text = TRG(d2(ii), spFIELD(ii, 1), "")
                                Else
                                    fpS.Cells(i, ii).Text = TRA(d2(ii), spFIELD(ii, 1), "0", -1, -1)
                                End If
                                fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
                            ElseIf spFIELD(ii, 2) = "평균" And d5(ii) > 0 Then
                                fpS.Cells(i, ii).Text = TRG(d2(ii) / d5(ii), spFIELD(ii, 1), "")
                                fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
                            End If
                        Next
                        ' Only the part of the key before " : " appears in the label, after c소계명칭
                        ' and "소계: ".
                        fpS.Cells(i, 0).Text = c소계명칭 & "소계: " & LeftOfSeparator(c비교용)
                        fpS.Cells(i, 0).ColumnSpan = SPAN소계
                        i = i + 1
                        If is누계 Then
                            fpS.Rows.Add(i + 1, 1)
                            For ii = 0 To n필드수 - 1
                                If spFIELD(ii, 2) = "합계" Or spFIELD(ii, 2) = "최대" Then
                                    If spFIELD(ii, 1) = xxPICGUM Then
                                        fpS.Cells(i, ii).Text = TRG(d1(ii), spFIELD(ii, 1), "")
                                    Else
                                        fpS.Cells(i, ii).Text = TRA(d1(ii), spFIELD(ii, 1), "0", -1, -1)
                                    End If
                                    fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
                                ElseIf spFIELD(ii, 2) = "평균" And d4(ii) > 0 Then
                                    fpS.Cells(i, ii).Text = TRA(d1(ii) / d4(ii), spFIELD(ii, 1), "0", -1, -1)
                                    fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
                                End If
                            Next
                            fpS.Cells(i, 0).Text = "단계누계"
                            i = i + 1
                        End If
                    ElseIf is소계만출력 = False Then
                        ' A group without a subtotal row gets a thin bottom border to mark where
                        ' it ends.
                        fpS.Cells(i, 0, i, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, False, True)
                    End If

                    ' Only the group accumulators are reset; d1 and d4 keep growing for running
                    ' and grand totals.
                    ReDim d2(n필드수)
                    ReDim d5(n필드수)

                    c비교용 = c현재
                    n건수 = 0
                End If
			End If
            i = i + 1
		Loop While i <= fpS.RowCount - 1
		' The grand total goes on a new row after every data and subtotal row.
		fpS.RowCount = fpS.RowCount + 1
		i = fpS.RowCount - 1
		fpS.Cells(i, 0, i, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)
        For ii = 0 To n필드수 - 1
            If spFIELD(ii, 2) = "합계" Or spFIELD(ii, 2) = "최대" Then
                If spFIELD(ii, 1) = xxPICGUM Then
                    fpS.Cells(i, ii).Text = TRG(d1(ii), spFIELD(ii, 1), "")
                Else
                    fpS.Cells(i, ii).Text = TRA(d1(ii), spFIELD(ii, 1), "0", -1, -1)
                End If
                fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
            ElseIf spFIELD(ii, 2) = "평균" And d4(ii) > 0 Then
                ' Grand averages divide the sums over all rows by d4, and are skipped where no
                ' rows were counted.
                fpS.Cells(i, ii).Text = TRA(d1(ii) / d4(ii), spFIELD(ii, 1), "0", -1, -1)
                fpS.Cells(i, ii).HorizontalAlignment = CellHorizontalAlignment.Right
            End If
        Next
        fpS.Cells(i, 0).CellType = util_Farpoint.TxtCell
        stxt = "합  계 " & n총건수 & "건 "
        fpS.Cells(i, 0).Text = stxt
        If config.xTEST = False Then
            ' Outside test mode, columns from n필드수 onward are removed from the grid.
            fpS.ColumnCount = n필드수
        End If
        If is소계만출력 Then
            i = fpS.RowCount - 1
            ' Walks backwards so removals do not shift rows still to be checked; only rows whose
            ' column 0 starts with "합  " survive, and their first three characters are dropped.
            Do While i >= 0
                If util.drLEFT(fpS.Cells(i, 0).Text, 3) <> "합  " And fpS.Cells(i, 0).Text <> stxt Then
                    fpS.Rows(i).Remove()
                ElseIf util.drLEFT(fpS.Cells(i, 0).Text, 3) = "합  " Then
                    fpS.Cells(i, 0).Text = util.SUBS(fpS.Cells(i, 0).Text, 4, 10000000)
                End If
                i -= 1
            Loop
        End If
	End Sub
	''' <summary>
	''' Returns the text before the " : " position that drAT reports, or the whole text when that
	''' position is 0 or less.
	''' </summary>
	Private Function LeftOfSeparator(ByVal sText As String) As String
		Dim n As Integer = drAT(" : ", sText, False)
		If n > 0 Then
			LeftOfSeparator = SUBS(sText, 1, n - 1)
		Else
			LeftOfSeparator = sText
		End If
	End Function
End Class
