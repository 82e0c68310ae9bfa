Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the print form a with the ledger for MDAY1 to MDAY2: it checks the period, compares
    ''' the opening-balance split, loads matching entries from each yearly table into hjasungCol,
    ''' then writes a carry-forward row, one row per entry or group, and a totals row before showing
    ''' the form. Working values such as bd, BB2, 원장출력행, 원장잔액, 이전과목 and the hjasung fields are
    ''' class-level and are assigned here before they are read.
    ''' </summary>
    Private Sub F현금원장(ByVal a As frmPRINT)
        Dim rt, rt1, rt222, rt333 As Decimal
        Dim kwamok, kwamok1, kwamok2, jaengidon, jaengidon2, mgumax, mgumax2, mgubun, mgubun2, strt As String
        Dim excode2, excode1, excode2k2, mgusu, mgusu1, mgusu2, mid, mchasu, nn, idx, x2, yy2 As Integer
        Dim mjumsu, mjumsu1, mjumsu2, mjumsu1_2, mgumAmt, mtgumAmt, mgumAmt2, mtgumAmt2, sum2 As Decimal
        Dim MYCNN As OleDb.OleDbConnection

        MYCNN = New OleDb.OleDbConnection(config.ConnStr)
        MYCNN.Open()
        ' If either check fails, the method ends before any sheet rows are touched, so the print
        ' form is never shown.
        If Not MainUt.MISUCHECK("DDEP") Then MYCNN.Close() : Exit Sub
        If Not MainUt.WOLGEMAGAM(MYCNN, "CHOGE", True) Then MYCNN.Close() : Exit Sub
        a.SubTitle = New String() {util.YEAR4(MDAY1) & "  -   " & util.YEAR4(MDAY2)}
        ' One command object carries every query in turn, and each new CommandText replaces the
        ' one before.
        bd = MYCNN.CreateCommand
        ' rt and rt1 total the JDAE and JDAI amounts of account 20 stored under the key made from
        ' the first two characters of MDAY1. rt222 and rt333 below total the same columns under
        ' the four-digit year key.
        bd.CommandText = "select isnull(sum(JDAE),0)a from JANGBU WHERE MID='1' AND MCHASU='20' and mygi = '" & util.drLEFT(MDAY1, 2) & "'"
        rt = util.NullToNum(bd.ExecuteScalar())
        bd.CommandText = "select isnull(sum(JDAI),0)b from JANGBU WHERE MID='1' AND MCHASU='20' and mygi = '" & util.drLEFT(MDAY1, 2) & "'"
        rt1 = util.NullToNum(bd.ExecuteScalar())

        bd.CommandText = "select isnull(sum(JDAE),0)a from JANGBU WHERE MID='1' AND MCHASU='20' and mygi = '" & util.drLEFT(util.YEAR4(MDAY1), 4) & "'"
        rt222 = util.NullToNum(bd.ExecuteScalar())
        bd.CommandText = "select isnull(sum(JDAI),0)b from JANGBU WHERE MID='1' AND MCHASU='20' and mygi = '" & util.drLEFT(util.YEAR4(MDAY1), 4) & "'"
        rt333 = util.NullToNum(bd.ExecuteScalar())

        ' A mismatch only warns, and the ledger is still built. For example, rt = 500 and rt222 =
        ' 300 shows a credit gap of 200. Only a Yes answer opens the help window.
        If rt <> rt222 Or rt1 <> rt333 Then
            If MsgBox(util.drLEFT(util.YEAR4(MDAY1), 4) & "년도 [20]계정 이월액이 월별로 배정되지 않았습니다.  확인해 주셔야 합니다.." & vbCrLf & vbCrLf & "대변:" & util.TRG(rt, config.xxPICGUM) & "-" & util.TRG(rt222, config.xxPICGUM) & "=" & util.TRG(rt - rt222, config.xxPICGUM) & vbCrLf & util.drLEFT(util.YEAR4(MDAY1), 4) & "차변:" & util.TRG(rt1, config.xxPICGUM) & "-" & util.TRG(rt333, config.xxPICGUM) & "=" & util.TRG(rt1 - rt333, config.xxPICGUM) & vbCrLf & "확인하겠습니까?", MsgBoxStyle.YesNo, util.drLEFT(util.YEAR4(MDAY1), 4) & "년 이월금액확인바랍니다.") = MsgBoxResult.Yes Then
                Dim help As New QNAhelp
                help.url = UtilWebService.url_Help(1800)
                help.Show()
            End If
        End If

        '20수입지출
        bd.CommandText = "SELECT * FROM HJASUNG WHERE MCHASU='20' AND HMS_CHA= '" & util.YEAR4(MDAY1) & "'"
        ' ExecuteScalar returns the first column of the first HJASUNG row for this year, and that
        ' value becomes the opening balance of the running total.
        hjasungdon = util.NullToNum(bd.ExecuteScalar())
        hjasungCol = New ArrayList
        ' Each year from MYEAR1 to MYEAR2 has its own table, named MCHASU plus util.cYY of the
        ' year, so entries from consecutive years are appended to hjasungCol in year order.
        For idx = MYEAR1 To MYEAR2
            sql3 = "MCHASU" & util.cYY(idx) & " WHERE MID='1'"
            ' The CASE column picks the month column by MID, but the WHERE clause keeps only MID 1
            ' rows, so MMONTH1 is always the one read. The reader fields below are taken by
            ' position in this select list, so reordering it shifts every value.
            sql3 = "SELECT MHMS_CD, MCHASU, MID, ISNULL(MJUMSU, ' '), ISNULL(MGUBUN, ' '), MJUNPYO, MGUMAX, " &
    "MTGUMAX, MPGUMAX, MJUMSUC, ISNULL(MJUK, ' '), ISNULL(MJUK2, ' '),  CASE MID WHEN '1' THEN MMONTH1 WHEN '2' THEN MMONTH3 ELSE MALLMONTH END aa2, aa3, aa4,aa5, aa6 FROM " & sql3
            sql4 = "mgubun='20'"
            ' MMM is compared as text and includes both ends, and within each year rows come
            ' ordered by mid, then mgubun.
            bd.CommandText = sql3 & " AND " & sql4 & " AND MMM>='" & MDAY1 & "' AND mmm <='" & MDAY2 & "' order by mid, mgubun"
            Try
                BB2 = bd.ExecuteReader
            Catch ex As Exception
                Me.Cursor = Windows.Forms.Cursors.Arrow
                MsgBox(ex.Message)
                MYCNN.Close()
                Exit Sub
            End Try

            While BB2.Read
                kwamok = CType(BB2(0), String)
                excode2 = CType(BB2(1), Integer)
                hjasungDebt = Convert.ToInt32(util.NullToNum(BB2(2)))
                hjasungMoney = Convert.ToInt32(util.NullToNum(BB2(3)))
                hjasungJewhan = util.NullToStr(BB2(4))
                hjasungPgubun = util.NullToStr(BB2(5))
                mjumsu = CType(BB2(6), Decimal)
                mjumsu1 = CType(BB2(7), Decimal)
                mgumAmt = CType(BB2(8), Decimal)
                mtgumAmt = CType(BB2(9), Decimal)
                jaengidon = CType(BB2(10), String)
                mgumax = util.NullToStr(BB2(11))
                mgubun = util.NullToStr(BB2(12))
                mgusu = CType(BB2(13), Integer)
                mid = CType(BB2(14), Integer)
                mchasu = CType(BB2(15), Integer)
                ' The row array has a fixed layout, from index 0 kwamok through 13 mid. The print
                ' loop and the grouping scan both read it by index, so all three must stay in
                ' step.
                hjasungCol.Add(New Object() {kwamok, excode2, hjasungDebt, hjasungJewhan, hjasungPgubun, mjumsu, mjumsu1, mgumAmt, mtgumAmt, jaengidon, mgumax, mgubun, mgusu, mid})
            End While
            BB2.Close()
        Next
        MYCNN.Close()
        ' With no entries nothing is printed and the form stays hidden.
        If hjasungCol.Count = 0 Then
            Me.Cursor = Windows.Forms.Cursors.Arrow
            util.SIGN("출력할 신용카드사용내역이 없습니다", 2, "출력대상")
            Exit Sub
        End If
        ' 차변누계 accumulates the income total and 대변누계 the expense total for the totals row.
        ' 원장잔액, set below, is the running balance.
        차변누계 = 0 : 대변누계 = 0
        a.fpS.RowCount = 0
        For idx = 0 To hjasungCol.Count - 1
            ' The first pass adds the carry-forward row ahead of the first entry's row. The
            ' opening balance goes into 이월액 or 순금액, depending on the layout chosen by rd현금품목.
            If idx = 0 Then
                a.fpS.RowCount += 1
                원장출력행 = a.fpS.RowCount - 1
                원장잔액 = hjasungdon
                If Me.rd현금품목.Checked Then
                    a.fpS.Cells(원장출력행, a.pos("사용일자")).Text = MDAY1
                    a.fpS.Cells(원장출력행, a.pos("적요")).Text = "  전월(전년)이월"
                    a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
                Else
                    a.fpS.Cells(원장출력행, a.pos("꼬리")).Text = "전월(전년)이월"
                    a.fpS.Cells(원장출력행, a.pos("순금액")).Text = util.TRG(원장잔액, config.xxPICGUM)
                End If
                a.fpS.Cells(원장출력행, a.pos("적요")).ColumnSpan = 2
                a.fpS.Cells(원장출력행, a.pos("적요")).HorizontalAlignment = CellHorizontalAlignment.Center
                ' 이전과목 holds the last printed kwamok, and this placeholder differs from real
                ' subjects so the first entry always prints its subject.
                이전과목 = "ㅉㅉㅉㅉ"
            End If
            kwamok = hjasungCol(idx)(0)
            excode2 = CType(hjasungCol(idx)(1), Integer)
            Me.hjasungDebt = hjasungCol(idx)(2)
            Me.hjasungJewhan = hjasungCol(idx)(3)
            Me.hjasungPgubun = hjasungCol(idx)(4)
            mjumsu = hjasungCol(idx)(5)
            mjumsu1 = hjasungCol(idx)(6)
            mgumAmt = hjasungCol(idx)(7)
            mtgumAmt = hjasungCol(idx)(8)
            jaengidon = hjasungCol(idx)(9)
            mgumax = hjasungCol(idx)(10)
            mgubun = hjasungCol(idx)(11)
            mgusu = hjasungCol(idx)(12)
            mid = hjasungCol(idx)(13)
            strt = ""
            ' Without per-item grouping, each entry gets its own description in strt, built
            ' according to its code in excode2.
            If Not Me.ck건별합산.Checked Then
                If excode2 = 1 Or excode2 = 2 Then
                    strt = mgumax & "  " & jaengidon
                Else
                    ' For the other codes, mgumax is rebuilt from account labels. An account index
                    ' counts only from 10 up to config.x계정최대인덱스; otherwise the next candidate is
                    ' tried, ending at a fixed index (16 or 126). If hjasungPgubun is empty the
                    ' prefix line does nothing, and labels are appended to mgumax as read.
                    Select Case excode2
                        Case 29, 30
                            If hjasungPgubun <> "" Then mgumax = hjasungPgubun & "-"
                        Case 11
                            If hjasungPgubun <> "" Then mgumax = hjasungPgubun & "-"
                            ' Code 11 takes its main label from hjasungDebt, else mjumsu1, else
                            ' index 16, then adds mjumsu's label after a slash. Code 12 below
                            ' mirrors this with mjumsu and mjumsu1 swapped and a fallback of 126.
                            If hjasungDebt >= 10 And hjasungDebt <= config.x계정최대인덱스 Then
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(hjasungDebt), 6)
                            ElseIf mjumsu1 >= 10 And mjumsu1 <= config.x계정최대인덱스 Then
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(mjumsu1), 6)
                            Else
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(16), 6)
                            End If
                            If mjumsu >= 10 And mjumsu <= config.x계정최대인덱스 Then
                                mgumax = mgumax & "/" & util.SUBS(MainUt.GURSTR(mjumsu), 6)
                            End If
                        Case 12
                            If hjasungPgubun <> "" Then mgumax = hjasungPgubun & "-"
                            If hjasungDebt >= 10 And hjasungDebt <= config.x계정최대인덱스 Then
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(hjasungDebt), 6)
                            ElseIf mjumsu >= 10 And mjumsu <= config.x계정최대인덱스 Then
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(mjumsu), 6)
                            Else
                                mgumax = mgumax & util.SUBS(MainUt.GURSTR(126), 6)
                            End If
                            If mjumsu1 >= 10 And mjumsu1 <= config.x계정최대인덱스 Then
                                mgumax = mgumax & "/" & util.SUBS(MainUt.GURSTR(mjumsu1), 6)
                            End If
                        Case 7
                            mgumax = "카드사용내역"
                        ' Codes 6 and 5 replace mgumax outright with no prefix, and any code not
                        ' listed keeps mgumax as read.
                        Case 6
                            If hjasungDebt >= 10 And hjasungDebt <= config.x계정최대인덱스 Then
                                mgumax = util.SUBS(MainUt.GURSTR(hjasungDebt), 6)
                            ElseIf mjumsu >= 10 And mjumsu <= config.x계정최대인덱스 Then
                                mgumax = util.SUBS(MainUt.GURSTR(mjumsu), 6)
                            Else
                                mgumax = util.SUBS(MainUt.GURSTR(126), 6)
                            End If
                        Case 5
                            If hjasungDebt >= 10 And hjasungDebt <= config.x계정최대인덱스 Then
                                mgumax = util.SUBS(MainUt.GURSTR(hjasungDebt), 6)
                            ElseIf mjumsu1 >= 10 And mjumsu1 <= config.x계정최대인덱스 Then
                                mgumax = util.SUBS(MainUt.GURSTR(mjumsu1), 6)
                            Else
                                mgumax = util.SUBS(MainUt.GURSTR(16), 6)
                            End If
                    End Select
                    ' The label goes through util.STRT with "/" and "". Depending on
                    ' util.EMPTY(mgumax), it is either used bare or wrapped in parentheses plus
                    ' two spaces, and jaengidon follows.
                    strt = util.StrIF(util.EMPTY(mgumax), util.STRT(mgumax, "/", ""), "(" & util.STRT(mgumax, "/", "") & ")  ") & jaengidon
                End If

            Else
                ' Grouping collapses consecutive code 1 or 2 entries that share kwamok, code and
                ' mgusu into one row, while other codes just print jaengidon.
                If excode2 = 1 Or excode2 = 2 Then
                    kwamok1 = kwamok
                    mgusu1 = mgusu
                    excode1 = excode2
                    nn = 0 : sum2 = 0

                    ' The scan starts at the current entry, so it always matches itself first.
                    ' This means nn is at least 1 and yy2 is set before any mismatch can use it.
                    For x2 = idx To hjasungCol.Count - 1
                        kwamok2 = hjasungCol(x2)(0)
                        excode2k2 = CType(hjasungCol(x2)(1), Integer)
                        mjumsu2 = hjasungCol(x2)(5)
                        mjumsu1_2 = hjasungCol(x2)(6)
                        mgumAmt2 = hjasungCol(x2)(7)
                        mtgumAmt2 = hjasungCol(x2)(8)
                        jaengidon2 = CType(hjasungCol(x2)(9), String)
                        mgumax2 = CType(hjasungCol(x2)(10), String)
                        mgubun2 = CType(hjasungCol(x2)(11), String)
                        mgusu2 = CType(hjasungCol(x2)(12), Integer)

                        If kwamok2 <> kwamok1 Or excode1 <> excode2k2 Or mgusu1 <> mgusu2 Then
                            ' Setting the outer loop variable to the last matching entry makes the
                            ' outer Next resume at the first entry that differs. For example, if
                            ' entries 3 to 5 match and 6 differs, then yy2 = 5, idx = 5, and entry
                            ' 6 is printed next.
                            idx = yy2
                            Exit For
                        End If

                        yy2 = x2
                        nn = nn + 1
                        ' Only the first entry of a group supplies the description: month, item,
                        ' then the two quantities formatted with xxPICPR and xxPICEA.
                        If nn = 1 Then
                            strt = util.PSTR(mgusu1) & "월 " & mgumax2.Trim() & "-" & util.TRA(mjumsu1_2, config.xxPICPR).Trim() & "-" & util.TRA(mjumsu2, config.xxPICEA).Trim()
                        End If
                        ' sum2 is the group amount, the sum of both amount fields over every
                        ' matched entry, and the balance branches below use it.
                        sum2 = sum2 + (mgumAmt2 + mtgumAmt2)
                    Next
                    ' When the scan runs to the end without a mismatch, this moves the outer loop
                    ' past the whole group.
                    If yy2 = hjasungCol.Count - 1 Then idx = yy2
                    ' A group of three entries gets 외 2건 appended, counting the entries beyond the
                    ' first.
                    If nn > 1 Then strt = strt & "외 " & util.PSTR(nn - 1) & "건"
                Else
                    strt = jaengidon
                End If

            End If
            a.fpS.RowCount += 1
            원장출력행 = a.fpS.RowCount - 1
            If Me.rd현금품목.Checked Then
                ' In the itemised layout the subject is written only when it changes, so
                ' consecutive entries with the same kwamok show it once.
                If 이전과목 <> kwamok Then
                    a.fpS.Cells(원장출력행, a.pos("과목")).Text = kwamok
                    이전과목 = kwamok
                End If
                a.fpS.Cells(원장출력행, a.pos("적요")).Text = MainUt.KSTR2(excode2)
                ' This 지출액 value is overwritten whenever a later branch writes an amount to the
                ' same cell.
                a.fpS.Cells(원장출력행, a.pos("지출액")).Text = hjasungJewhan
                ' Code 7 rows prefix the description with 공제: and the BISTR text for mjumsu, with
                ' "==" passed through STRT.
                If excode2 = 7 Then
                    a.fpS.Cells(원장출력행, a.pos("비목")).Text = "공제:" & util.STRT(MainUt.BISTR(mjumsu, 5, 12, ""), "==", "") & "  " & strt.Trim
                Else
                    a.fpS.Cells(원장출력행, a.pos("비목")).Text = strt.Trim
                End If
                ' The amount branches below write to the same 수입액 and 지출액 cells, so these
                ' quantities can be replaced.
                If excode2 = 1 Or excode2 = 2 Then
                    a.fpS.Cells(원장출력행, a.pos("수입액")).Text = util.TRA(mjumsu, config.xxPICEA)
                    a.fpS.Cells(원장출력행, a.pos("지출액")).Text = util.TRA(mjumsu1, config.xxPICPR)
                End If
            Else
                a.fpS.Cells(원장출력행, a.pos("과목")).Text = kwamok
                a.fpS.Cells(원장출력행, a.pos("적요")).Text = hjasungJewhan
                If excode2 = 7 Then
                    a.fpS.Cells(원장출력행, a.pos("순금액")).Text = "공제:" & util.STRT(MainUt.BISTR(mjumsu, 5, 12, ""), "==", "") & "  " & strt.Trim
                Else
                    a.fpS.Cells(원장출력행, a.pos("순금액")).Text = strt.Trim
                End If
            End If
            ' Only the first matching branch runs, so branch order decides how an entry counts.
            ' Grouped code 1 adds sum2 to the balance and the income total, writing sum2 to 수입액
            ' and the balance to 이월액.
            If Me.ck건별합산.Checked And excode2 = 1 Then
                원장잔액 = 원장잔액 + sum2
                차변누계 = 차변누계 + sum2
                a.fpS.Cells(원장출력행, a.pos("수입액")).Text = util.TRG(sum2, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
            ElseIf Me.ck건별합산.Checked And excode2 = 2 Then
                원장잔액 = 원장잔액 + sum2 * -1
                대변누계 = 대변누계 + sum2
                a.fpS.Cells(원장출력행, a.pos("지출액")).Text = util.TRG(sum2, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
            ElseIf (excode2 = 5 Or excode2 = 6 Or excode2 = 11 Or excode2 = 12) And (mjumsu = 10 And mjumsu1 = 10) Then
                차변누계 = 차변누계 + (mgumAmt + mtgumAmt)
                대변누계 = 대변누계 + (mgumAmt + mtgumAmt)
                a.fpS.Cells(원장출력행, a.pos("지출액")).Text = util.TRG(mgumAmt + mtgumAmt, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("순금액")).Text = util.TRG(mgumAmt + mtgumAmt, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
            ElseIf excode2 = 1 Or excode2 = 5 Or excode2 = 11 And mjumsu = 10 Or excode2 = 12 And mjumsu = 10 Or excode2 = 29 Then
                원장잔액 = 원장잔액 + (mgumAmt + mtgumAmt)
                차변누계 = 차변누계 + (mgumAmt + mtgumAmt)
                a.fpS.Cells(원장출력행, a.pos("수입액")).Text = util.TRG(mgumAmt + mtgumAmt, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
            ElseIf excode2 = 2 Or excode2 = 6 Or excode2 = 7 Or excode2 = 11 And mjumsu1 = 10 Or excode2 = 12 And mjumsu1 = 10 Or excode2 = 30 Then
                원장잔액 = 원장잔액 + (mgumAmt + mtgumAmt) * -1
                대변누계 = 대변누계 + (mgumAmt + mtgumAmt)
                a.fpS.Cells(원장출력행, a.pos("지출액")).Text = util.TRG(mgumAmt + mtgumAmt, config.xxPICGUM)
                a.fpS.Cells(원장출력행, a.pos("이월액")).Text = util.TRG(원장잔액, config.xxPICGUM)
            End If

        Next
        ' The totals row sits below the last entry, with a top border across every column.
        a.fpS.RowCount += 1 : 원장출력행 = a.fpS.RowCount - 1
        a.fpS.Cells(원장출력행, 0, 원장출력행, a.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        '결과
        a.fpS.Cells(원장출력행, 0).Text = "합  계"
        a.fpS.Cells(원장출력행, a.pos("수입액")).Text = util.TRG(차변누계, config.xxPICGUM)
        a.fpS.Cells(원장출력행, a.pos("지출액")).Text = util.TRG(대변누계, config.xxPICGUM)
        ' In the itemised layout, both header cells get the same carry-forward title.
        If Me.rd현금품목.Checked Then
            a.fpS.ColumnHeader.Cells(0, a.pos("이월액")).Text = "전월(전년)이월액"
            a.fpS.ColumnHeader.Cells(0, a.pos("수입액")).Text = "전월(전년)이월액"
        End If
        Me.Cursor = Windows.Forms.Cursors.Arrow
        ' When the DSOMAX-SHEETS setting is 0, the form opens as an MDI child of the main form;
        ' otherwise MdiParent is left as it is.
        If util.cfg숫자("DSOMAX-SHEETS") = 0 Then a.MdiParent = config.n메인폼
        a.Show()
    End Sub

End Class
