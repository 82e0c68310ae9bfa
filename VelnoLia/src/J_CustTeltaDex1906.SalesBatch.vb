Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Command created from the connection that is opened once per run and passed to every
    ''' J_F신규번호 and 데이터반영 call, so all of them share one connection.
    ''' </summary>
    Private g_cmd As OleDb.OleDbCommand
    Private intAC번호 As Integer
    ''' <summary>
    ''' Set to Now when each click starts, so every row posted in one run carries the same time
    ''' value.
    ''' </summary>
    Private 처리일시수정시간 As DateTime
    ''' <summary>
    ''' This and the following flags and counters describe the row about to be written, and they
    ''' are set just before each 데이터반영 call.
    ''' </summary>
    Private raFerFlag As Boolean
    Private b신규번호 As Boolean
    Private b마지막행 As Boolean
    Private str6마감번호 As String
    Private int거래금액 As Integer
    Private int거래수량 As Integer
    Private int거래건수 As Integer
    Private j거래순번 As Integer
    Private i최종거래순번 As Boolean
    ''' <summary>
    ''' Column indexes that are used directly, without the fpUtil.pos name lookups used for the
    ''' other columns.
    ''' </summary>
    Private col잔액 As Integer
    Private col입금번호 As Integer
    Private col입금 As Integer
    ''' <summary>
    ''' intBD0 is fixed at 1 for posting, intBD1 counts vouchers completed so far, and intBD2
    ''' counts validated rows, or groups when rows are merged.
    ''' </summary>
    Private intBD0 As Integer
    Private intBD1 As Integer
    Private intBD2 As Integer

    ''' <summary>
    ''' Handles the bulk posting button in three stages: it checks every selected row,
    ''' optionally groups the rows, then posts them over one connection. Any failed check exits
    ''' before the connection is opened, so no row of that run is written. At the end it clears
    ''' all row selections and reloads the grid.
    ''' </summary>
    Private Sub btn매출일괄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn매출일괄.Click
        Dim 처리건수있음 As Boolean, i As Integer

        Dim 거래처, 품명, 구분, 행No, 마감번호, pKW_NO As String, NewJunNo As Integer, j As Integer
        Dim 마감s, 적요s As List(Of String)
        Dim K한전표s As List(Of String), Num한전표 As List(Of Integer)
        Dim Key한전표s As List(Of Integer), dr한전표 As List(Of String), 품명한전표s As List(Of String)
        Dim 구분한전표s As List(Of String), No한전표s As List(Of String)
        Dim k11 As String, ATC As String = "", TC11 As ArrayList
        Dim mycon As OleDb.OleDbConnection

        처리일시수정시간 = Now
        ' Resets the per-run state, so partial totals left by an aborted earlier click do not
        ' carry over.
        raFerFlag = False : b신규번호 = False : b마지막행 = False : int거래금액 = 0 : int거래수량 = 0 : int거래건수 = 0 : str6마감번호 = "" : j거래순번 = 0

        ' Each grouping list starts with one blank or zero entry at index 0. Real groups begin
        ' at index 1, Count - 1 is the number of groups, and the posting loop starts at 1. The
        ' blank entry never matches in the grouping pass, because its 구분 is "" while ATC is
        ' always "0" or "1".
        K한전표s = New List(Of String)(New String() {""}) : dr한전표 = New List(Of String)(New String() {""})
        품명한전표s = New List(Of String)(New String() {""}) : 구분한전표s = New List(Of String)(New String() {""})
        Num한전표 = New List(Of Integer)(New Integer() {0}) : Key한전표s = New List(Of Integer)(New Integer() {0})
        No한전표s = New List(Of String)(New String() {""}) : 마감s = New List(Of String)(New String() {""})
        적요s = New List(Of String)(New String() {""})
        TC11 = New ArrayList : intBD0 = 0 : intBD1 = 0 : intBD2 = 0

        ' An empty grid does nothing.
        If fpS.RowCount = 0 Then Exit Sub

        '다중선택여부 체크
        If chk다중선택.Checked = False Then
            ' When multi-select is off, T매출일괄 handles the whole job and none of the checks
            ' below run.
            Call T매출일괄()
            Exit Sub
        End If

        ' Validation pass over the selected rows, where the column found by pos("") is the
        ' selection checkbox. The approval code depends on the row type, on chk반품처리 and on
        ' 입금후잔액. For example, a return with 반품처리 off and 입금후잔액 500 needs 030203, and with
        ' 입금후잔액 0 it needs 030205.
        For j = 0 To fpS.RowCount - 1
            If fpS.Cells(j, fpUtil.pos("", True, True)).Value = True Then
                If fpS.Cells(j, fpUtil.pos("구분", True, True)).Text = "매출" Then
                    If Not ChkPass("030204", 3, "") Then : MsgBox("매출승인이 안되었습니다.") : Exit Sub : End If
                Else
                    If chk반품처리.Checked = False Then
                        If drVAL(fpS.Cells(j, fpUtil.pos("입금후잔액", True, True)).Text, True) > 0 Then
                            If Not ChkPass("030203", 3, "") Then : MsgBox("입금후잔액 반품승인이 안되었습니다.") : Exit Sub : End If
                        Else
                            If Not ChkPass("030205", 4, "") Then : MsgBox("잔액제로반품승인이 안되었습니다.") : Exit Sub : End If
                        End If
                    Else
                        If drVAL(fpS.Cells(j, fpUtil.pos("입금후잔액", True, True)).Text, True) > 0 Then
                            If Not ChkPass("030205", 4, "") Then : MsgBox("일부반품승인이 안되었습니다.") : Exit Sub : End If
                        Else
                            If Not ChkPass("030206", 3, "") Then : MsgBox("잔액제로반품승인이 안되었습니다.") : Exit Sub : End If
                        End If
                    End If
                End If
                마감번호 = SUBS(fpS.Cells(j, fpUtil.pos("마감번호", True, True)).Text, 3, 8)
                ' Totals are added before this row's remaining checks, so an aborted run
                ' leaves partial sums that are only cleared at the next click.
                int거래금액 = CInt(int거래금액 + drVAL(fpS.Cells(j, fpUtil.pos("거래금액", True, True)).Text, True))
                int거래수량 = CInt(int거래수량 + drVAL(fpS.Cells(j, fpUtil.pos("거래수량", True, True)).Text, True))

                If drVAL(fpS.Cells(j, fpUtil.pos("일괄여부", True, True)).Text, True) = 1 Then MsgBox("이미 입력돼 있습니다.") : Exit Sub
                ' intAC번호 must already be nonzero. It is not assigned anywhere in this method.
                If intAC번호 = 0 Then : MsgBox("상단에서 AC번호를 구하십시요.") : Exit Sub : End If
                If drVAL(fpS.Cells(j, fpUtil.pos("입금금액", True, True)).Text, True) = 0 And drVAL(fpS.Cells(j, fpUtil.pos("입금수량", True, True)).Text, True) = 0 Then MsgBox("입금내역이 없습니다.") : Exit Sub
                If drVAL(fpS.Cells(j, fpUtil.pos("입금Key", True, True)).Text, True) > 0 Then
                    MsgBox("입금돼 있습니다. 전표번호 클릭하여 확인하시기 바랍니다.") : Exit Sub
                End If
                ' A 매출 row with 미확인컬럼 above 0 is rejected only when 반품처리 is off, and a 반품 row
                ' only when it is on.
                If fpS.Cells(j, fpUtil.pos("구분", True, True)).Text = "매출" And drVAL(fpS.Cells(j, fpUtil.pos("미확인컬럼", True, True)).Text, True) > 0 And chk반품처리.Checked = False Then
                    MsgBox("매출건입니다.") : Exit Sub
                End If
                If fpS.Cells(j, fpUtil.pos("구분", True, True)).Text = "반품" And drVAL(fpS.Cells(j, fpUtil.pos("미확인컬럼", True, True)).Text, True) > 0 And chk반품처리.Checked = True Then
                    MsgBox("반품건입니다.") : Exit Sub
                End If
                ' For 매출 and 입금 rows, a zero balance or an empty deposit number stops the run
                ' and highlights the offending cell.
                If fpS.Cells(j, fpUtil.pos("구분", True, True)).Text = "매출" Or fpS.Cells(j, fpUtil.pos("구분", True, True)).Text = "입금" Then
                    If drVAL(fpS.Cells(j, col잔액).Text, True) = 0 Then
                        fpS.SetActiveCell(j, col잔액)
                        fpS.AddSelection(j, col잔액, 1, 1)
                        셀선택표시()
                        MsgBox("거래처잔량이 없습니다.") : Exit Sub
                    Else
                        If fpS.Cells(j, col입금번호).Text = "" Then
                            fpS.SetActiveCell(j, col입금번호)
                            fpS.AddSelection(j, col입금번호, 1, 1)
                            셀선택표시()
                            MsgBox("거래처가 없습니다.") : Exit Sub
                        End If
                    End If
                End If
                If drVAL(fpS.Cells(j, fpUtil.pos("거래수량", True, True)).Text, True) = 0 Then
                    fpS.SetActiveCell(j, fpUtil.pos("거래수량", True, True))
                    fpS.AddSelection(j, fpUtil.pos("거래수량", True, True), 1, 1)
                    셀선택표시()
                    MsgBox("공란입니다.") : Exit Sub
                End If
                처리건수있음 = True
                ' Counts only rows that passed every check. str6마감번호 ends up holding the last
                ' selected row's value.
                intBD2 = intBD2 + 1
                int거래건수 = int거래건수 + 1
                str6마감번호 = 마감번호
            End If
        Next j

        Dim 일괄변경Flag As Boolean, i2 As Integer, j2 As Integer
        ' Grouping pass. A 매출 row with a nonzero balance joins an earlier group when 입금번호, 품명
        ' and sign class (ATC) all match, and 거래처 matches as well. Every other row opens its
        ' own group. For example, three 매출 rows with 입금번호 A1,
        ' 품명 X and amount 100 give one group with Num한전표 = 3.
        If chk한전표.Checked Then
            For j2 = 0 To fpS.RowCount - 1
                If fpS.Cells(j2, fpUtil.pos("", True, True)).Value = True Then
                    일괄변경Flag = True
                    ' ATC is "0" for a positive amount and "1" for a zero or negative one.
                    If drVAL(fpS.Cells(j2, fpUtil.pos("거래금액", True, True)).Text, True) > 0 Then : ATC = "0"
                    Else : ATC = "1" : End If
                    Try
                        If drVAL(fpS.Cells(j2, col잔액).Text, True) <> 0 And fpS.Cells(j2, fpUtil.pos("구분", True, True)).Text = "매출" Then
                            For i2 = 0 To K한전표s.Count - 1
                                k11 = fpS.Cells(j2, col입금번호).Text
                                If K한전표s(i2) = fpS.Cells(j2, col입금번호).Text And dr한전표(i2) = fpS.Cells(j2, fpUtil.pos("거래처", True, True)).Text And 품명한전표s(i2) = fpS.Cells(j2, fpUtil.pos("품명", True, True)).Text And 구분한전표s(i2) = ATC Then
                                    Num한전표(i2) = Num한전표(i2) + 1 : 일괄변경Flag = False : Exit For
                                End If
                            Next
                        End If
                        If 일괄변경Flag = True Then
                            K한전표s.Add(fpS.Cells(j2, col입금번호).Text)
                            dr한전표.Add(fpS.Cells(j2, fpUtil.pos("거래처", True, True)).Text)
                            품명한전표s.Add(fpS.Cells(j2, fpUtil.pos("품명", True, True)).Text)
                            No한전표s.Add(fpS.Cells(j2, fpUtil.pos("No.", True, True)).Text)
                            If drVAL(fpS.Cells(j2, fpUtil.pos("거래금액", True, True)).Text, True) > 0 Then : 구분한전표s.Add("0")
                            Else : 구분한전표s.Add("1") : End If
                            ' A new group starts with a count of 1 and with 0 rows posted.
                            Num한전표.Add(1) : Key한전표s.Add(0)
                        End If
                    Catch ex As Exception : Exit Sub
                    End Try
                End If
            Next
        End If

        ' With grouping on, intBD2 becomes the number of groups instead of the number of rows.
        If chk한전표.Checked And K한전표s.Count > 1 Then : intBD2 = K한전표s.Count - 1 : End If
        If 처리건수있음 = False Then MsgBox("선택된 내용이 없습니다.") : Exit Sub

        mycon = New OleDb.OleDbConnection(config.ConnStr)

        mycon.Open()
        Try
        ' int거래건수 is reduced by one after counting.
        g_cmd = mycon.CreateCommand : intBD0 = 1 : int거래건수 = int거래건수 - 1

        If chk한전표.Checked Then
            intBD1 = 0 : Dim sj As Integer, BTC As String
            ' Posting per group, starting at 1 to skip the blank entry. For each group it
            ' scans the grid for its rows.
            For i = 1 To K한전표s.Count - 1
                pKW_NO = K한전표s.Item(i) : 거래처 = dr한전표.Item(i) : 품명 = 품명한전표s.Item(i) : 구분 = 구분한전표s.Item(i) : 행No = No한전표s.Item(i)
                j거래순번 = 0 : i최종거래순번 = False
                For j = 0 To fpS.RowCount - 1
                    ' Only selected rows are considered here.
                    If fpS.Cells(j, fpUtil.pos("", True, True)).Value = True Then
                        If drVAL(fpS.Cells(j, col잔액).Text, True) > 0 Then : Call AC입금(CInt(fpS.Cells(j, col잔액).Text), fpS.Cells(j, fpUtil.pos("거래처", True, True)).Text) : End If
                        sj = CInt(drVAL(CStr(fpS.Cells(j, fpUtil.pos("거래금액", True, True)).Value), True))
                        If drVAL(fpS.Cells(j, fpUtil.pos("거래금액", True, True)).Text, True) > 0 Then : BTC = "0"
                        Else : BTC = "1" : End If
                        ' VB evaluates And before Or, so this reads (행No matches And Num = 1)
                        ' Or Num > 1. A single-row group matches only its own row by No.,
                        ' while a multi-row group matches any row with the same keys.
                        If pKW_NO = fpS.Cells(j, col입금번호).Text And dr한전표(i) = fpS.Cells(j, fpUtil.pos("거래처", True, True)).Text And 품명한전표s(i) = fpS.Cells(j, fpUtil.pos("품명", True, True)).Text And 구분한전표s(i) = BTC And (행No = fpS.Cells(j, fpUtil.pos("No.", True, True)).Text And Num한전표(i) = 1 Or Num한전표(i) > 1) Then
                            ' Key한전표s(i) counts how many rows of this group have been posted
                            ' so far.
                            Key한전표s(i) = Key한전표s(i) + 1
                            If Num한전표(i) > 1 Then
                                i최종거래순번 = True
                                ' The first row of a merged group draws a new voucher number
                                ' from the SUBS(마감번호, 3, 8) value. Later rows reuse NewJunNo,
                                ' so the whole group shares one voucher.
                                If Key한전표s(i) = 1 Then
                                    If drVAL(fpS.Cells(j, col입금).Text, True) > 0 Then raFerFlag = True
                                    마감번호 = SUBS(fpS.Cells(j, fpUtil.pos("마감번호", True, True)).Text, 3, 8)
                                    NewJunNo = J_config.J_F신규번호(mycon, 마감번호, g_cmd)
                                    b신규번호 = True
                                ElseIf Key한전표s(i) = Num한전표(i) Then
                                    If drVAL(fpS.Cells(j, col입금).Text, True) > 0 Then raFerFlag = True
                                    b마지막행 = True
                                    intBD1 = intBD1 + 1
                                End If
                                ' j거래순번 numbers the rows within the voucher: 1, 2, 3 for a
                                ' group of three.
                                j거래순번 = j거래순번 + 1
                                데이터반영(CStr(j), NewJunNo, mycon, g_cmd)
                                ' Continue For moves on to the next grid row until all of the
                                ' group's rows are posted, and Exit For then ends the scan.
                                If Key한전표s(i) <> Num한전표(i) Then Continue For
                                Exit For
                            End If
                            ' A single-row group gets its own new voucher with sequence 1 and
                            ' is marked as both first and last.
                            If pKW_NO = fpS.Cells(j, col입금번호).Text And Num한전표(i) = 1 Then
                                raFerFlag = True : b신규번호 = False : j거래순번 = 0 : intBD1 = intBD1 + 1 : b마지막행 = True
                                마감번호 = SUBS(fpS.Cells(j, fpUtil.pos("마감번호", True, True)).Text, 3, 8)
                                NewJunNo = J_config.J_F신규번호(mycon, 마감번호, g_cmd)
                                b신규번호 = True
                                j거래순번 = j거래순번 + 1
                                데이터반영(CStr(j), NewJunNo, mycon, g_cmd)
                                Exit For
                            End If
                        End If
                    End If
                Next j
            Next
        Else
            ' Without grouping, every selected row gets a new voucher number and is written as
            ' a one-row voucher with sequence 1.
            i최종거래순번 = False : intBD0 = 1 : intBD1 = 0 : j거래순번 = 0
            For j = 0 To fpS.RowCount - 1
                If fpS.Cells(j, fpUtil.pos("", True, True)).Value = True Then
                    ' A row with a positive balance calls AC입금 with that amount and 거래처 before
                    ' it is written.
                    If drVAL(fpS.Cells(j, col잔액).Text, True) > 0 Then : Call AC입금(CInt(fpS.Cells(j, col잔액).Text), fpS.Cells(j, fpUtil.pos("거래처", True, True)).Text) : End If
                    intBD1 = intBD1 + 1 : raFerFlag = True : b신규번호 = False : j거래순번 = 0 : b마지막행 = True
                    마감번호 = SUBS(fpS.Cells(j, fpUtil.pos("마감번호", True, True)).Text, 3, 8)
                    NewJunNo = J_config.J_F신규번호(mycon, 마감번호, g_cmd)
                    b신규번호 = True
                    j거래순번 = j거래순번 + 1
                    데이터반영(CStr(j), NewJunNo, mycon, g_cmd)
                End If
            Next
        End If
        Finally
            mycon.Close()
        End Try

        ' Clears the header checkbox and every row checkbox, so a second click does not post
        ' the same rows again.
        fpS.ColumnHeader.Cells(1, 0).Value = False
        For j = 0 To fpS.RowCount - 1 : fpS.Cells(j, fpUtil.pos("", True, True)).Value = False : Next j

        ' Reloads the grid and its totals so the new postings are shown.
        Fp출력()
        Fp합계출력()
    End Sub

End Class
