Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel

Partial Public Class BUGA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a customer statement on the print form a. For each year from v자리 to v자릿수 it
    ''' queries that year's grouped voucher totals into one shared DataTable. It then walks the
    ''' rows, keeps those that pass the entry-type filter in cb전표입력분조건, and writes item details and
    ''' amounts into a.fpS. While it writes, it keeps the running balance geummae and the totals
    ''' geumae, napp and nppj, which a closing 총계 row shows according to the chosen output mode. If
    ''' ck건별처리 is checked, the filled rows are copied to a new frmPRINT and folded back into a.fpS,
    ''' one row per key change. An empty result stops with a message; otherwise a is shown, as an
    ''' MDI child when the preview setting is 0.
    ''' </summary>
    Private Sub F거래처(ByVal a As frmPRINT)
        Dim geummae, napp, geumae, nppj As Decimal
        Dim gbJan, gbDr, gbCr, gbSu, gbGum, gbAmt As Decimal
        Dim gbCnt As Integer
        Dim i, j, m, n As Integer
        Dim da As OleDbDataAdapter, t As DataTable, dt As DataRow
        Dim bn, util, jpitem, suryang, mijak, spj As String
        Dim kumb_number, dansa, gonggeum, kumb As Decimal
        Dim sj, ij, jpno, gyesan As Integer
        Dim retval As Boolean
        Dim keyPrev, keyCur As String, iStart As Integer
        Dim nAmt1, nAmt2 As Decimal

        ' HJflag is picked from the output-mode radio buttons and svHAJO_JAN; if none of the three
        ' buttons is checked it keeps whatever value it already had.
        If rd동시출력.Checked Then
            If svHAJO_JAN = 1 Then
                HJflag = "(갑지)"
            Else
                HJflag = "(을지)"
            End If
        ElseIf rd매출.Checked Then
            HJflag = "(공급받는자용)"
        ElseIf rd매입.Checked Then
            If svHAJO_JAN = 1 Then
                HJflag = "(매입거래처용)"
            Else
                HJflag = "(매입거래처용)"
            End If
        End If

        ' One connection and one DataTable serve every year, and Fill appends, so later years'
        ' rows follow earlier ones and the running balance accumulates in that order.
        Dim Conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        t = New DataTable
        Dim hj_test As String = ""
        ' The year range is inclusive; if v자리 is greater than v자릿수 the loop never runs, t
        ' stays empty and the no-data message follows.
        For n = v자리 To v자릿수
            hj_test = "tb_kwon" + cYY(n) + "년 "
            hj_test = "select 합지번호 as 합지번호,전표번호 as 전표번호, sum(합지금액) as 합지금액" _
                    + ",sum(합지공급가액)as 합지공급가액" _
                    + ",sum(합지부가세) as 합지부가세,업체코드,공급사,품목명,적요,구분,전표일부," _
                    + "합지박수,계산서여부,발생구분,합지물량,건별,단가,공급사2,소비자가,규격,색,장,장수,도수 " _
                    + "from " + hj_test
            hj_test = hj_test + "where 거래처=? and 전표일부 like ? " + s추가조건 + " " _
                    + "Group by 적요,합지번호,전표번호,업체코드,공급사,품목명,구분,전표일부,합지박수,계산서여부,발생구분,합지물량,건별,단가,공급사2,소비자가,규격,색,장,장수,도수  "
            Try
                da = New OleDbDataAdapter(hj_test, Conn)
                ' OLE DB parameters bind by position: the first ? takes the customer code, the
                ' second takes s일부조건 followed by %, so like matches every 전표일부 starting with that
                ' prefix.
                da.SelectCommand.Parameters.AddWithValue("?", nm코드표시)
                da.SelectCommand.Parameters.AddWithValue("?", s일부조건 + "%")
                da.Fill(t)
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

        Next
        ' Clearing the grid first keeps rows from an earlier fill of a out of this statement.
        a.fpS.RowCount = 0
        For i = 0 To t.Rows.Count - 1
            dt = t.Rows(i)
            bn = dt("전표번호")
            util = NullToStr(dt("적요"))
            jpitem = NullToStr(dt("품목명"))
            kumb_number = dt("합지금액")
            ' Only 구분 goes through NullToNum before conversion; 발생구분, 합지번호, 계산서여부 and 단가 are
            ' assigned straight from the row.
            sj = Convert.ToInt32(NullToNum(dt("구분")))
            suryang = NullToStr(dt("합지물량"))
            mijak = NullToStr(dt("합지박수"))
            ij = dt("발생구분")
            jpno = dt("합지번호")
            gyesan = dt("계산서여부")
            dansa = dt("단가")
            gonggeum = dt("합지공급가액")
            kumb = dt("합지부가세")
            spj = dt("업체코드")
            dt = Nothing

            retval = True
            If retval Then
                ''입력분조건
                Select Case cb전표입력분조건.SelectedIndex
                    Case inJUNPO_BUNGI.매출합지금액
                        If (kumb_number <> 0) Or (kumb_number = 0 And (sj = 1 Or sj = 3)) Then
                            retval = True
                        Else
                            retval = False
                        End If
                    Case inJUNPO_BUNGI.매출
                        If (kumb_number <> 0) Or (kumb_number = 0 And sj = 3) Then
                            retval = True
                        Else
                            retval = False
                        End If
                    Case inJUNPO_BUNGI.현금
                        If kumb_number = 0 And sj = 1 Then
                            retval = True
                        Else
                            retval = False
                        End If
                End Select
            End If
            If retval Then
                a.fpS.RowCount += 1
                ' m is the index of the row just appended, so each passing voucher line gets
                ' exactly one grid row.
                m = a.fpS.RowCount - 1
                a.fpS.Cells(m, a.pos("전표번호", True)).Text = bn
                a.fpS.Cells(m, a.pos("거래구분", True)).Text = KSTR2(ij, 0)
                Dim dr As DataRow = t.Rows(i)
                ' For 발생구분 22 or 23, 품목명 joins the item name, spc1, 적요 and " : "; other rows show
                ' only 적요. The remaining cells are filled the same way in both branches.
                If ij = 22 Or ij = 23 Then
                    a.fpS.Cells(m, a.pos("품목명", True)).Text = jpitem + spc1 + util + " : "
                    a.fpS.Cells(m, a.pos("공급사", True)).Text = NullToStr(dr("공급사2"))
                    a.fpS.Cells(m, a.pos("소비자가", True)).Text = NullToStr(dr("소비자가"))
                    a.fpS.Cells(m, a.pos("규격", True)).Text = NullToStr(dr("규격"))
                    a.fpS.Cells(m, a.pos("색", True)).Text = NullToStr(dr("색"))
                    a.fpS.Cells(m, a.pos("장", True)).Text = NullToStr(dr("장"))
                    a.fpS.Cells(m, a.pos("장수", True)).Text = NullToStr(dr("장수"))
                    a.fpS.Cells(m, a.pos("도수", True)).Text = NullToStr(dr("도수"))
                Else
                    a.fpS.Cells(m, a.pos("품목명", True)).Text = util
                    a.fpS.Cells(m, a.pos("공급사", True)).Text = NullToStr(dr("공급사2"))
                    a.fpS.Cells(m, a.pos("소비자가", True)).Text = NullToStr(dr("소비자가"))
                    a.fpS.Cells(m, a.pos("규격", True)).Text = NullToStr(dr("규격"))
                    a.fpS.Cells(m, a.pos("색", True)).Text = NullToStr(dr("색"))
                    a.fpS.Cells(m, a.pos("장", True)).Text = NullToStr(dr("장"))
                    a.fpS.Cells(m, a.pos("장수", True)).Text = NullToStr(dr("장수"))
                    a.fpS.Cells(m, a.pos("도수", True)).Text = NullToStr(dr("도수"))
                End If
                a.fpS.Cells(m, a.pos("전표일부", True)).Text = TRA(NullToNum(dr("전표일부")), nmSPACE1, nmSPACE2, -1, -1)
                dr = Nothing

                If ij = 7 Or ij = 8 Then
                    ' For 발생구분 7 or 8 the 수량 cell shows 단가 instead of 합지물량; Convert.ToInt32 rounds
                    ' to the nearest integer with ties to even, so 2.5 becomes 2.
                    a.fpS.Cells(m, a.pos("수량", True)).Text = BISTR(Convert.ToInt32(dansa), 5, 0, "")
                Else
                    a.fpS.Cells(m, a.pos("수량", True)).Text = suryang
                End If
                a.fpS.Cells(m, a.pos("단위", True)).Text = mijak
                a.fpS.Cells(m, a.pos("업체코드", True)).Text = spj
                ' Unit price and supply value appear only when 계산서여부 is above 0; otherwise both
                ' cells are blank.
                a.fpS.Cells(m, a.pos("전사송장번호", True)).Text = StrIF((gyesan > 0), TRA(dansa, xxPICEA, nmSPACE2, -1, -1), "")
                a.fpS.Cells(m, a.pos("BOX", True)).Text = StrIF((gyesan > 0), TRA(gonggeum, xxPICPR, nmSPACE2, -1, -1), "")
                a.fpS.Cells(m, a.pos("계약번호", True)).Text = TRG(kumb, xxPICGUM, nmSPACE2)
                ' 포장 shows VAT plus the amount, e.g. 합지부가세 100 and 합지금액 1,100 give 1,200.
                a.fpS.Cells(m, a.pos("포장", True)).Text = TRG((kumb + kumb_number), xxPICGUM, nmSPACE2)
                ' Sales types raise both the running balance geummae and the total geumae. In 동시출력
                ' mode the amount goes under 매입금액 with the balance in 매입잔금; otherwise it goes
                ' under 매출금액 and its VAT is added to nppj.
                If ij = 1 Or ij = 3 Or ij = 22 Then   ' 매출
                    geummae += kumb_number
                    geumae += kumb_number
                    If rd동시출력.Checked Then
                        a.fpS.Cells(m, a.pos("매출금액", True)).Text = ""
                        a.fpS.Cells(m, a.pos("매입금액", True)).Text = TRG((kumb_number), nmSPACE1, nmSPACE2)
                        a.fpS.Cells(m, a.pos("매입잔금", True)).Text = TRG(geummae, nmSPACE1, nmSPACE2)
                    Else
                        a.fpS.Cells(m, a.pos("매출금액", True)).Text = TRG(kumb_number, nmSPACE1, nmSPACE2)
                        nppj += kumb
                    End If
                ElseIf ij = 2 Or ij = 4 Or ij = 7 Or ij = 8 Or ij = 12 Or ij = 16 Or ij = 20 Or ij = 23 Then  '매입
                    If ij = 7 Or ij = 8 Then   ''환입 반품
                        geummae -= kumb_number
                        napp += kumb_number
                        If rd동시출력.Checked Then
                            a.fpS.Cells(m, a.pos("매출금액", True)).Text = TRG((kumb_number), nmSPACE1, nmSPACE2)
                            a.fpS.Cells(m, a.pos("매입금액", True)).Text = ""
                            a.fpS.Cells(m, a.pos("매입잔금", True)).Text = TRG(geummae, nmSPACE1, nmSPACE2)
                        Else
                            a.fpS.Cells(m, a.pos("매입금액", True)).Text = TRG((kumb_number), nmSPACE1, nmSPACE2)
                            nppj += kumb
                        End If
                    Else
                        geummae -= kumb_number
                        napp += kumb_number
                        If rd동시출력.Checked Then
                            a.fpS.Cells(m, a.pos("매출금액", True)).Text = TRG((kumb_number), nmSPACE1, nmSPACE2)
                            a.fpS.Cells(m, a.pos("매입금액", True)).Text = ""
                            a.fpS.Cells(m, a.pos("매입잔금", True)).Text = TRG(geummae, nmSPACE1, nmSPACE2)
                        Else
                            a.fpS.Cells(m, a.pos("매입금액", True)).Text = TRG((kumb_number), nmSPACE1, nmSPACE2)
                            nppj += kumb
                        End If
                    End If
                End If

            End If  ''retval 
        Next
        ' No row passed the filter, so a is never shown.
        If a.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("전표 자료가 없습니다")
            Exit Sub
        End If

        If ck건별처리.Checked Then
            ' frm출력 is registered in al독립폼 and gets a copy of every cell, because a is cleared and
            ' rebuilt from that copy.
            frm출력 = New frmPRINT
            al독립폼.Add(New Object() {frm출력, ""})
            frm출력.spFIELD = a.spFIELD
            frm출력.spEXTEND = a.spEXTEND
            frm출력.fp정의(False, True)
            frm출력.fpS.RowCount = a.fpS.RowCount
            For n = 0 To a.fpS.RowCount - 1
                For j = 0 To a.fpS.ColumnCount - 1
                    frm출력.fpS.Cells(n, j).Text = a.fpS.Cells(n, j).Text
                Next
            Next
            ' The first row's key starts the first group at iStart 0, so at n = 0 keyCur matches
            ' keyPrev and nothing is written out.
            keyPrev = frm출력.fpS.Cells(0, frm출력.pos("", True)).Text + frm출력.fpS.Cells(0, frm출력.pos("", True)).Text
            keyCur = ""
            iStart = 0
            a.fpS.RowCount = 0
            ' The loop runs one step past the last row, and that extra step uses an empty key so
            ' the final group is written out.
            For n = 0 To frm출력.fpS.RowCount
                If n = frm출력.fpS.RowCount Then
                    keyCur = ""
                Else
                    keyCur = frm출력.fpS.Cells(n, frm출력.pos("", True)).Text + frm출력.fpS.Cells(n, frm출력.pos("", True)).Text
                End If
                If keyCur <> keyPrev Then
                    ' A new row copies the group's first row, and the summed group values then
                    ' overwrite their cells.
                    a.fpS.RowCount += 1
                    m = a.fpS.RowCount - 1
                    For j = 0 To a.fpS.ColumnCount - 1
                        a.fpS.Cells(m, j).Text = frm출력.fpS.Cells(iStart, j).Text
                    Next
                    ' With three rows in a group gbCnt is 3, so the suffix shows 2.
                    If gbCnt > 1 Then
                        a.fpS.Cells(m, a.pos("", True)).Text = a.fpS.Cells(m, a.pos("", True)).Text + "" + CStr(gbCnt - 1) + ""
                    End If
                    a.fpS.Cells(m, a.pos("", True)).Text = TRA(gbSu, xxPICEA, nmSPACE2, -1, -1)
                    a.fpS.Cells(m, a.pos("", True)).Text = TRG(gbGum, xxPICGUM, nmSPACE2)
                    a.fpS.Cells(m, a.pos("", True)).Text = TRG(gbAmt, nmSPACE1, nmSPACE2)
                    a.fpS.Cells(m, a.pos("", True)).Text = TRG(gbDr, nmSPACE1, nmSPACE2)
                    a.fpS.Cells(m, a.pos("", True)).Text = TRG(gbCr, nmSPACE1, nmSPACE2)
                    a.fpS.Cells(m, a.pos("", True)).Text = TRG(gbJan, nmSPACE1, nmSPACE2)
                    ' Group sums are reset only when another row follows; gbJan is never reset, so
                    ' it carries a running balance across groups.
                    If n < frm출력.fpS.RowCount Then
                        keyPrev = frm출력.fpS.Cells(n, frm출력.pos("", True)).Text + frm출력.fpS.Cells(n, frm출력.pos("", True)).Text
                        iStart = n
                        gbDr = 0
                        gbCr = 0
                        gbGum = 0
                        gbAmt = 0
                        gbSu = 0
                        gbCnt = 0
                    End If
                End If
                ' Accumulation comes after the change check, so the current row counts toward the
                ' group that starts at it.
                If n < frm출력.fpS.RowCount Then
                    gbCnt += 1
                    gbSu += drVAL(frm출력.fpS.Cells(n, a.pos("", True)).Text, True)
                    gbGum += drVAL(frm출력.fpS.Cells(n, a.pos("", True)).Text, True)
                    gbAmt += drVAL(frm출력.fpS.Cells(n, a.pos("", True)).Text, True)
                    nAmt1 = drVAL(frm출력.fpS.Cells(n, a.pos("", True)).Text, True)
                    nAmt2 = drVAL(frm출력.fpS.Cells(n, a.pos("", True)).Text, True)
                    ' A nonzero nAmt1 is subtracted from gbJan, and nAmt2 is added only when nAmt1
                    ' is 0. Example: nAmt1 0 and nAmt2 500 raise gbJan by 500 and gbCr by 500.
                    If nAmt1 <> 0 Then
                        gbJan -= nAmt1
                    Else
                        gbJan += nAmt2
                    End If
                    gbDr += nAmt1
                    gbCr += nAmt2
                End If
            Next
        End If

        ' The 총계 row takes the totals from the first pass, not from the folded group sums, and a
        ' top border spans every column.
        a.fpS.RowCount += 1
        m = a.fpS.RowCount - 1
        a.fpS.Cells(m, 0, m, a.fpS.ColumnCount - 1).Border = New ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
        a.fpS.Cells(m, 0).Text = "총계"
        ' 동시출력 shows napp and geumae, 매출 shows nppj and geumae, and every other mode shows nppj
        ' and napp.
        If rd동시출력.Checked Then
            a.fpS.Cells(m, a.pos("매입금액", True)).Text = TRG(napp, nmSPACE1, nmSPACE2)
            a.fpS.Cells(m, a.pos("매입잔금", True)).Text = TRG(geumae, nmSPACE1, nmSPACE2)
        ElseIf rd매출.Checked Then
            a.fpS.Cells(m, a.pos("매출금액", True)).Text = TRG(nppj, nmSPACE1, nmSPACE2)
            a.fpS.Cells(m, a.pos("매입잔금", True)).Text = TRG(geumae, nmSPACE1, nmSPACE2)
        Else
            a.fpS.Cells(m, a.pos("매출금액", True)).Text = TRG(nppj, nmSPACE1, nmSPACE2)
            a.fpS.Cells(m, a.pos("매입금액", True)).Text = TRG(napp, nmSPACE1, nmSPACE2)
        End If
        ' Always-merge on column 0 joins adjacent cells with equal text in that column on display.
        a.fpS.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)

        Me.Cursor = Cursors.Arrow
        ' The cursor is restored before the form appears.
        If cfg숫자("기본설정", "출력미리보기", "") = 0 Then a.MdiParent = n메인폼
        a.Show()

    End Sub


End Class
