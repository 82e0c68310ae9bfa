Imports FarPoint.Win.Spread

Public Class DaldanixSteel
    ''' <summary>
    ''' Must be set by the caller before F실행 runs. F자료읽기 takes the work date from oMama.MDAY1, calls
    ''' its F전표읽기, and hands its data set, adapters, views and oDatePrice to o마감. Later F실행 calls
    ''' oMama.F자금일보 and reads the aJAGUM_PR2 it fills.
    ''' </summary>
    Public oMama As ILGEPR
    ''' <summary>
    ''' Set only in F자료읽기 from oMama.MDAY1. It is spliced into SQL text and row filters and compared
    ''' with &lt; and = as a string, so dates sort in order only if every value has the same
    ''' fixed-width format.
    ''' </summary>
    Dim m작업일자 As String  '전표일자
    ''' <summary>
    ''' After F자료읽기, dt계정 has one row per account with the decimal columns JACT, JBTH, IGUM, DR and
    ''' JWOL added beside the queried ones. dt전표 holds every voucher dated on or before m작업일자.
    ''' </summary>
    Dim dt전표, dt계정 As DataTable
    ''' <summary>
    ''' a합계 has seven slots (0 to 6) and is reused as a scratch accumulator, cleared with AFILL
    ''' before each block. a합계1 and a합계2 keep the four totals of the code-1 and code-2 trial-balance
    ''' passes so the funds report can show them later.
    ''' </summary>
    Dim a합계(6), a합계1(3), a합계2(3) As Decimal '1월전잔액,합계잔액,누계잔액
    ''' <summary>
    ''' Created fresh on each F실행 call. It receives both templates in turn through its fp spread
    ''' control and is shown at the very end.
    ''' </summary>
    Dim f출력 As frmPRINT
    ''' <summary>
    ''' Built in F자료읽기 on the same data oMama already loaded. Its MIWOL1, MIWOL2 and array slots
    ''' fill rows 21 and 22 of the funds report, and it is passed to oMama.F자금일보.
    ''' </summary>
    Dim o마감 As ILMAGAM

    ''' <summary>
    ''' Order matters here. The trial-balance pages are built from the EXCEL2 template and cloned
    ''' into sh2 before EXCEL is opened, because opening EXCEL replaces the workbook in fp. The
    ''' funds report is then filled, and finally fp is rebuilt as one funds sheet followed by the
    ''' trial-balance pages.
    ''' </summary>
    Public Sub F실행()
        Dim sbEXCEL As String = EXCEL
        Dim sbEXCEL2 As String = EXCEL2

        ' The VIP check runs first, so a non-VIP user gets the notice before any download, file or
        ' database work.
        If MainUt.VIP유료(False) = False Then
            util.SIGN("잠깐", 2, "이 기능은 VIP 제품에서만 사용할 수 있습니다.", True, False, True)
            Exit Sub
        End If

        ' Each template is checked separately; a missing file triggers one download attempt, and
        ' if that fails the run stops with a message naming the file.
        If System.IO.File.Exists(sbEXCEL) = False Then
            If MainUt.F유틸다운로드(sbEXCEL, 0, False, "", False) = False Then
                MsgBox(EXCEL & " 유틸파일이 다운로드 되어야 사용하실 수 있습니다.")
                Exit Sub
            End If
        End If
        If System.IO.File.Exists(sbEXCEL2) = False Then
            If MainUt.F유틸다운로드(sbEXCEL2, 0, False, "", False) = False Then
                MsgBox(EXCEL2 & " 유틸파일이 다운로드 되어야 사용하실 수 있습니다.")
                Exit Sub
            End If
        End If

        Dim bk3 As New SheetView
        f출력 = New frmPRINT
        ' The form is added to config.al독립폼, paired with an empty string, before any template is
        ' loaded into it.
        config.al독립폼.Add(New Object() {f출력, ""})
        Try
            ' EXCEL2 is the trial-balance template. Its first sheet is the pattern that every page
            ' in sh2 is cloned from.
            f출력.fp.OpenExcel(sbEXCEL2)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' This one connection is passed both to F자료읽기 and to oMama.F자금일보 further down.
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()

        ' Everything below reads dt계정, dt전표 and o마감, which F자료읽기 fills only when its MISUCHECK,
        ' F전표읽기 and ILMAGAMF checks all pass.
        F자료읽기(conn)
        Dim 행수 As Integer = 0
        Dim jACT, jBTH, iGUM As Decimal
        Dim itemp As Decimal
        Dim sh2담은행수 As Integer
        ' This counting pass uses the same test as the fill loop below: a row counts when JBTH,
        ' IGUM or DR is nonzero, and JACT alone does not make it count. The count decides how many
        ' pages are needed.
        dt계정.DefaultView.RowFilter = "코드 like '1%'"
        For i = 0 To dt계정.DefaultView.Count - 1
            jACT = CDec(dt계정.DefaultView(i).Item("JACT"))
            jBTH = CDec(dt계정.DefaultView(i).Item("JBTH"))
            iGUM = CDec(dt계정.DefaultView(i).Item("IGUM"))
            itemp = CDec(dt계정.DefaultView(i).Item("DR"))
            If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                행수 = 행수 + 1
            End If
        Next
        sh2담은행수 = 행수
        행수 = 0

        ' Code-2 accounts go on the same pages as code-1 accounts, in other columns. The larger of
        ' the two counts therefore sets the page count.
        dt계정.DefaultView.RowFilter = "코드 like '2%'"
        For i = 0 To dt계정.DefaultView.Count - 1
            jACT = CDec(dt계정.DefaultView(i).Item("JACT"))
            jBTH = CDec(dt계정.DefaultView(i).Item("JBTH"))
            iGUM = CDec(dt계정.DefaultView(i).Item("IGUM"))
            itemp = CDec(dt계정.DefaultView(i).Item("DR"))
            If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                행수 = 행수 + 1
            End If
        Next

        If sh2담은행수 < 행수 Then sh2담은행수 = 행수
        ' VB's / gives a floating result, so Ceiling rounds up. For example, 250 rows give 2.5,
        ' which rounds up to 3 pages. Zero rows give 0, which is raised to 1 so the totals row
        ' always has a page.
        Dim shMAX As Integer = CInt(Math.Ceiling(sh2담은행수 / 100)) '시산표의 최대시트수
        If shMAX < 1 Then shMAX = 1


        Dim sh2(shMAX - 1) As SheetView
        Dim row대차, col대A As Integer
        For i = 0 To shMAX - 1
            With f출력.fp.Sheets(0)
                ' The same template sheet is reformatted and cloned once per page, so each page
                ' starts as a fresh copy: 109 rows, columns through EE, locked, and the year/month
                ' title built from m작업일자 in column B of the second row.
                .Protect = True : .DefaultStyle.Locked = True : .DefaultStyle.CellType = TxtCell : .RowCount = 109 : .ColumnCount = cXLS("EE") + 1
                .Cells(1, cXLS("B")).CellType = TxtCell : .Cells(1, cXLS("B")).Text = YEAR4(m작업일자) & "년" & YOIL(CTOD(m작업일자), False) & "월"
            End With
            ' Each clone is its own SheetView, so filling one page leaves the template and the
            ' other pages unchanged.
            sh2(i) = FPUTIL.fpClone(f출력.fp.Sheets(0))
        Next
        AFILL(a합계, 0D)

        dt계정.DefaultView.RowFilter = "코드 like '1%'"
        ' Data rows start at row index 4, and each page holds 100 of them (rows 4 to 103). Row 104
        ' is kept for totals.
        row대차 = 4
        col대A = 0
        행수 = 0
        ' The rows shown are exactly those counted earlier, so shMAX pages always suffice. The
        ' Exit For guards the exact-multiple case: with 100 rows and shMAX = 1, the 100th row
        ' moves col대A to 1, and leaving the loop keeps sh2(1) from being touched.
        For i = 0 To dt계정.DefaultView.Count - 1
            With sh2(col대A)
                jACT = CDec(dt계정.DefaultView(i).Item("JACT"))
                jBTH = CDec(dt계정.DefaultView(i).Item("JBTH"))
                iGUM = CDec(dt계정.DefaultView(i).Item("IGUM"))
                itemp = CDec(dt계정.DefaultView(i).Item("DR"))
                If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                    .Cells(row대차, cXLS("D"), row대차, cXLS("F")).CellType = TxtCell
                    .Cells(row대차, cXLS("D"), row대차, cXLS("G")).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(row대차, cXLS("D"), row대차, cXLS("O")).HorizontalAlignment = CellHorizontalAlignment.Right
                    ' Column H gets the account name. Columns J to M get JACT, JBTH, IGUM and DR,
                    ' each formatted with TRG and xxPICGUM and trimmed. The same four values are
                    ' added into a합계(0..3).
                    .Cells(row대차, cXLS("H")).Text = CStr(dt계정.DefaultView(i).Item("NANE"))
                    .Cells(row대차, cXLS("J")).Text = TRG(jACT, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("K")).Text = TRG(jBTH, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("L")).Text = TRG(iGUM, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("M")).Text = TRG(itemp, xxPICGUM, "#").Trim
                    a합계(0) += jACT
                    a합계(1) += jBTH
                    a합계(2) += iGUM
                    a합계(3) += itemp
                    row대차 = row대차 + 1 : 행수 = 행수 + 1
                    ' After 100 rows on a page, output moves to the next page and restarts at row
                    ' 4.
                    If 행수 = 100 Then
                        col대A += 1 : 행수 = 0 : row대차 = 4
                        If col대A >= shMAX Then Exit For
                    End If
                End If
            End With
        Next
        ' Totals go only on the last page, in row 104, columns H to K. They are grand totals over
        ' all pages.
        With sh2(shMAX - 1)
            .Cells(104, cXLS("D"), 104, cXLS("F")).CellType = TxtCell
            .Cells(104, cXLS("D"), 104, cXLS("G")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(104, cXLS("H")).Text = TRG(a합계(0), xxPICGUM, "#").Trim
            .Cells(104, cXLS("I")).Text = TRG(a합계(1), xxPICGUM, "#").Trim
            .Cells(104, cXLS("J")).Text = TRG(a합계(2), xxPICGUM, "#").Trim
            .Cells(104, cXLS("K")).Text = TRG(a합계(3), xxPICGUM, "#").Trim
        End With
        ' The code-1 totals are copied before a합계 is cleared. The funds report reads them back at
        ' rows 76 and 77.
        For i = 0 To 3
            a합계1(i) = a합계(i)
        Next
        AFILL(a합계, 0D)

        ' The second pass starts again on page 0, row 4. It writes code-2 accounts into columns P
        ' to Z of the same pages, and its totals go into T to W of row 104 on the last page.
        dt계정.DefaultView.RowFilter = "코드 like '2%'"
        col대A = 0
        행수 = 0
        row대차 = 4
        For i = 0 To dt계정.DefaultView.Count - 1
            With sh2(col대A)
                jACT = CDec(dt계정.DefaultView(i).Item("JACT"))
                jBTH = CDec(dt계정.DefaultView(i).Item("JBTH"))
                iGUM = CDec(dt계정.DefaultView(i).Item("IGUM"))
                itemp = CDec(dt계정.DefaultView(i).Item("DR"))
                If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                    .Cells(row대차, cXLS("P"), row대차, cXLS("R")).CellType = TxtCell
                    .Cells(row대차, cXLS("P"), row대차, cXLS("S")).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(row대차, cXLS("P"), row대차, cXLS("X")).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(row대차, cXLS("U")).Text = CStr(dt계정.DefaultView(i).Item("NANE"))
                    .Cells(row대차, cXLS("W")).Text = TRG(jACT, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("X")).Text = TRG(jBTH, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("Y")).Text = TRG(iGUM, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("Z")).Text = TRG(itemp, xxPICGUM, "#").Trim
                    a합계(0) += jACT
                    a합계(1) += jBTH
                    a합계(2) += iGUM
                    a합계(3) += itemp
                    row대차 = row대차 + 1 : 행수 = 행수 + 1
                    If 행수 = 100 Then
                        col대A += 1 : 행수 = 0 : row대차 = 4
                        If col대A >= shMAX Then Exit For
                    End If
                End If
            End With
        Next

        With sh2(shMAX - 1)
            .Cells(104, cXLS("P"), 104, cXLS("R")).CellType = TxtCell
            .Cells(104, cXLS("P"), 104, cXLS("S")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(104, cXLS("T")).Text = TRG(a합계(0), xxPICGUM, "#").Trim
            .Cells(104, cXLS("U")).Text = TRG(a합계(1), xxPICGUM, "#").Trim
            .Cells(104, cXLS("V")).Text = TRG(a합계(2), xxPICGUM, "#").Trim
            .Cells(104, cXLS("W")).Text = TRG(a합계(3), xxPICGUM, "#").Trim
        End With
        ' The code-2 totals are kept in a합계2 before a합계 is reused for the funds report.
        For i = 0 To 3
            a합계2(i) = a합계(i)
        Next
        'end of namuji

        Try
            ' EXCEL is the funds-report template. Loading it replaces the sheets in fp, but the
            ' pages already cloned into sh2 are kept.
            f출력.fp.OpenExcel(sbEXCEL)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        With f출력.fp.Sheets(0)
            ' The first sheet gets 192 rows, columns through ER, locking, a sheet name and the
            ' same year/month title as the trial-balance pages.
            .Protect = True : .DefaultStyle.Locked = True : .DefaultStyle.CellType = TxtCell : .RowCount = 192 : .ColumnCount = cXLS("ER") + 1 : .SheetName = "1.자금일보"
            .Cells(1, cXLS("B")).CellType = TxtCell : .Cells(1, cXLS("B")).Text = YEAR4(m작업일자) & "년" & YOIL(CTOD(m작업일자), False) & "월"
            AFILL(a합계, 0D)
            ' Unlike the trial balance, this block has no nonzero test. Every code-1 account gets
            ' a line at row 4 + i, in dt계정's default view order.
            dt계정.DefaultView.RowFilter = "코드 like '1%'"
            For i = 0 To dt계정.DefaultView.Count - 1
                .Cells(4 + i, cXLS("F"), 4 + i, cXLS("N")).CellType = TxtCell
                .Cells(4 + i, cXLS("F"), 4 + i, cXLS("Q")).HorizontalAlignment = CellHorizontalAlignment.Left
                .Cells(4 + i, cXLS("F"), 4 + i, cXLS("S")).HorizontalAlignment = CellHorizontalAlignment.Right
                .Cells(4 + i, cXLS("F")).Text = dt계정.DefaultView(i).Item("NANE")
                .Cells(4 + i, cXLS("H")).Text = dt계정.DefaultView(i).Item("IGUM")
                .Cells(4 + i, cXLS("")).ColumnSpan = 2
                .Cells(4 + i, cXLS("J")).Text = TRG(CDec(dt계정.DefaultView(i).Item("JWOL")), xxPICGUM, "#").Trim
                .Cells(4 + i, cXLS("L")).Text = TRG(CDec(dt계정.DefaultView(i).Item("DWOL")), xxPICGUM, "#").Trim
                .Cells(4 + i, cXLS("R")).Text = TRG(CDec(dt계정.DefaultView(i).Item("IGUM")), xxPICGUM, "#").Trim
                .Cells(4 + i, cXLS("T")).Text = TRG(CDec(dt계정.DefaultView(i).Item("DR")), xxPICGUM, "#").Trim
                ' These four sums feed the subtotal row 19 and the combined row 22 below.
                a합계(0) += dt계정.DefaultView(i).Item("JWOL")
                a합계(1) += dt계정.DefaultView(i).Item("DWOL")
                a합계(2) += dt계정.DefaultView(i).Item("IGUM")
                a합계(3) += dt계정.DefaultView(i).Item("DR")
            Next
            .Cells(19, cXLS("G"), 19, cXLS("I")).CellType = TxtCell
            .Cells(19, cXLS("G"), 19, cXLS("J")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(19, cXLS("K")).Text = TRG(a합계(0), xxPICGUM, "#").Trim
            .Cells(19, cXLS("L")).Text = TRG(a합계(1), xxPICGUM, "#").Trim
            .Cells(19, cXLS("M")).Text = TRG(a합계(2), xxPICGUM, "#").Trim
            .Cells(19, cXLS("N")).Text = TRG(a합계(3), xxPICGUM, "#").Trim

            ' Row 21 takes its figures from o마감 alone: MIWOL1 and MIWOL2 in M and P, and sums of
            ' array slots in N and O.
            .Cells(21, cXLS("I"), 21, cXLS("K")).CellType = TxtCell
            .Cells(21, cXLS("I"), 21, cXLS("L")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(21, cXLS("M")).Text = TRG(o마감.MIWOL1, xxPICGUM, "#").Trim
            .Cells(21, cXLS("N")).Text = TRG(o마감.PANARR(1) + o마감.GMARR(1), xxPICGUM, "#").Trim
            .Cells(21, cXLS("O")).Text = TRG(o마감.IBGOARR(1) + o마감.GYARR(2) + o마감.GMARR(3), xxPICGUM, "#").Trim
            .Cells(21, cXLS("P")).Text = TRG(o마감.MIWOL2, xxPICGUM, "#").Trim

            ' Row 22 adds the row-19 sums to the row-21 figures. N and O parse back the text just
            ' written in row 21 with util.drVAL, so row 21 must be written first. For example,
            ' a합계(1) = 1000 and a row-21 N of 250 give 1250.
            .Cells(22, cXLS("I"), 22, cXLS("K")).CellType = TxtCell
            .Cells(22, cXLS("I"), 22, cXLS("L")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(22, cXLS("M")).Text = TRG(a합계(0) + o마감.MIWOL1, xxPICGUM, "#").Trim
            .Cells(22, cXLS("N")).Text = TRG(CDec(a합계(1)) + util.drVAL(.Cells(21, cXLS("N")).Text, True), xxPICGUM, "#").Trim
            .Cells(22, cXLS("O")).Text = TRG(CDec(a합계(2)) + util.drVAL(.Cells(21, cXLS("O")).Text, True), xxPICGUM, "#").Trim
            .Cells(22, cXLS("P")).Text = TRG(a합계(3) + o마감.MIWOL2, xxPICGUM, "#").Trim

            '자금일보 2007.8.10
            AFILL(a합계, 0D)
            ' Code-2 accounts are listed from row 26 in columns X to AF, using the same nonzero
            ' test as the trial balance. The row cursor moves only for rows that are shown.
            dt계정.DefaultView.RowFilter = "코드 like '2%'"
            row대차 = 26
            For i = 0 To dt계정.DefaultView.Count - 1
                jACT = CDec(dt계정.DefaultView(i).Item("JACT"))
                jBTH = CDec(dt계정.DefaultView(i).Item("JBTH"))
                iGUM = CDec(dt계정.DefaultView(i).Item("IGUM"))
                itemp = CDec(dt계정.DefaultView(i).Item("DR"))
                If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                    .Cells(row대차, cXLS("X"), row대차, cXLS("Z")).CellType = TxtCell
                    .Cells(row대차, cXLS("X"), row대차, cXLS("AA")).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(row대차, cXLS("X"), row대차, cXLS("AG")).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(row대차, cXLS("AA")).Text = CStr(dt계정.DefaultView(i).Item("NANE"))
                    .Cells(row대차, cXLS("AC")).Text = TRG(jACT, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("AD")).Text = TRG(jBTH, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("AE")).Text = TRG(iGUM, xxPICGUM, "#").Trim
                    .Cells(row대차, cXLS("AF")).Text = TRG(itemp, xxPICGUM, "#").Trim
                    a합계(0) += jACT
                    a합계(1) += jBTH
                    a합계(2) += iGUM
                    a합계(3) += itemp
                    row대차 = row대차 + 1
                End If
            Next

            ' Row 76 repeats the code-1 trial-balance totals saved in a합계1. Row 77 adds this
            ' block's sums to them; for example, a saved JACT total of 500 and a block JACT sum of
            ' 300 show 800 in AG.
            .Cells(76, cXLS("AC"), 76, cXLS("AE")).CellType = TxtCell
            .Cells(76, cXLS("AC"), 76, cXLS("AF")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(76, cXLS("AG")).Text = TRG(a합계1(0), xxPICGUM, "#").Trim
            .Cells(76, cXLS("AH")).Text = TRG(a합계1(1), xxPICGUM, "#").Trim
            .Cells(76, cXLS("AI")).Text = TRG(a합계1(2), xxPICGUM, "#").Trim
            .Cells(76, cXLS("AJ")).Text = TRG(a합계1(3), xxPICGUM, "#").Trim

            .Cells(77, cXLS("AC"), 77, cXLS("AE")).CellType = TxtCell
            .Cells(77, cXLS("AC"), 77, cXLS("AF")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(77, cXLS("AG")).Text = TRG(a합계(0) + a합계1(0), xxPICGUM, "#").Trim
            .Cells(77, cXLS("AH")).Text = TRG(a합계(1) + a합계1(1), xxPICGUM, "#").Trim
            .Cells(77, cXLS("AI")).Text = TRG(a합계(2) + a합계1(2), xxPICGUM, "#").Trim
            .Cells(77, cXLS("AJ")).Text = TRG(a합계(3) + a합계1(3), xxPICGUM, "#").Trim

            AFILL(a합계, 0D)
            dt계정.DefaultView.RowFilter = ""
            row대차 = 26
            For i = 0 To dt계정.DefaultView.Count - 1
                jACT = CDec(dt계정.DefaultView(i).Item(""))
                jBTH = CDec(dt계정.DefaultView(i).Item(""))
                iGUM = CDec(dt계정.DefaultView(i).Item(""))
                itemp = CDec(dt계정.DefaultView(i).Item(""))
                If jBTH <> 0 Or iGUM <> 0 Or itemp <> 0 Then
                    .Cells(row대차, cXLS(""), row대차, cXLS("")).CellType = TxtCell
                    .Cells(row대차, cXLS(""), row대차, cXLS("")).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(row대차, cXLS(""), row대차, cXLS("")).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(row대차, cXLS("")).Text = CStr(dt계정.DefaultView(i).Item(""))
                    .Cells(row대차, cXLS("")).Text = TRG(jACT, xxPICGUM, "").Trim
                    .Cells(row대차, cXLS("")).Text = TRG(jBTH, xxPICGUM, "").Trim
                    .Cells(row대차, cXLS("")).Text = TRG(iGUM, xxPICGUM, "").Trim
                    .Cells(row대차, cXLS("")).Text = TRG(itemp, xxPICGUM, "").Trim
                    a합계(0) += jACT
                    a합계(1) += jBTH
                    a합계(2) += iGUM
                    a합계(3) += itemp
                    row대차 = row대차 + 1
                End If
            Next

            .Cells(76, cXLS(""), 76, cXLS("")).CellType = TxtCell
            .Cells(76, cXLS(""), 76, cXLS("")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(76, cXLS("")).Text = TRG(a합계2(0), xxPICGUM, "").Trim
            .Cells(76, cXLS("")).Text = TRG(a합계2(1), xxPICGUM, "").Trim
            .Cells(76, cXLS("")).Text = TRG(a합계2(2), xxPICGUM, "").Trim
            .Cells(76, cXLS("")).Text = TRG(a합계2(3), xxPICGUM, "").Trim

            .Cells(77, cXLS(""), 77, cXLS("")).CellType = TxtCell
            .Cells(77, cXLS(""), 77, cXLS("")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(77, cXLS("")).Text = TRG(a합계(0) + a합계2(0), xxPICGUM, "").Trim
            .Cells(77, cXLS("")).Text = TRG(a합계(1) + a합계2(1), xxPICGUM, "").Trim
            .Cells(77, cXLS("")).Text = TRG(a합계(2) + a합계2(2), xxPICGUM, "").Trim
            .Cells(77, cXLS("")).Text = TRG(a합계(3) + a합계2(3), xxPICGUM, "").Trim

            '    끝 2007.8.10

            oMama.F자금일보(conn, o마감)

            ' The sum runs over every entry of aJAGUM_PR2 except the last. It adds element 1 into
            ' slot 0 and elements 2 and 3 into slots 2 and 3, while slot 1 stays zero. Only slots
            ' 0, 2 and 3 are written, to row 79.
            AFILL(a합계, 0D)
            For i = 0 To oMama.aJAGUM_PR2.Count - 2 '2007.9.12  -1 => -2 로 변경함
                a합계(0) += oMama.aJAGUM_PR2(i)(1)
                a합계(2) += oMama.aJAGUM_PR2(i)(2)
                a합계(3) += oMama.aJAGUM_PR2(i)(3)
            Next
            .Cells(79, cXLS("AE")).Text = TRG(a합계(0), xxPICGUM, "#").Trim
            .Cells(79, cXLS("AG")).Text = TRG(a합계(2), xxPICGUM, "#").Trim
            .Cells(79, cXLS("AH")).Text = TRG(a합계(3), xxPICGUM, "#").Trim

            ' From here dt전표 shows only vouchers dated strictly before m작업일자. dt계정 is unfiltered
            ' and sorted by 코드, because DataView.Find searches on the sort key, and the loop below
            ' looks accounts up by number with Find.
            dt전표.DefaultView.RowFilter = "전표일자 < '" & m작업일자 & "'"
            dt계정.DefaultView.RowFilter = Nothing
            dt계정.DefaultView.Sort = "코드"


            Dim 담을줄A, 담을줄B As Integer
            Dim isItok As Boolean

            ' The voucher area runs from row 83 to 185. Rows 184 and 185 are overwritten by the
            ' totals at the end.
            .Cells(83, cXLS("G"), 185, cXLS("U")).CellType = TxtCell
            .Cells(83, cXLS("G"), 185, cXLS("H")).HorizontalAlignment = CellHorizontalAlignment.Left
            .Cells(83, cXLS("I"), 185, cXLS("J")).HorizontalAlignment = CellHorizontalAlignment.Right

            .Cells(83, cXLS("K"), 185, cXLS("L")).HorizontalAlignment = CellHorizontalAlignment.Left
            .Cells(83, cXLS("M"), 185, cXLS("N")).HorizontalAlignment = CellHorizontalAlignment.Right
            .Cells(83, cXLS("O"), 185, cXLS("P")).HorizontalAlignment = CellHorizontalAlignment.Left


            담을줄A = 83
            담을줄B = 83

            Dim 전표코드, 대변코드, 금액 As Decimal
            Dim 대차회계목발생, 대차회계목 As String
            Dim 대변코드번호, 차변코드번호 As Integer
            Dim 상대분개 As String = ""
            Dim jacha, daebyunInt As Integer
            Dim 영문합, 줄위치 As Integer

            ' Each voucher can write into two column groups. Each group has its own row cursor,
            ' 담을줄A and 담을줄B, both starting at 83. A group's cursor moves only when that group
            ' actually got a line, so the two columns fill at different rates.
            For i = 0 To dt전표.DefaultView.Count - 1
                Dim brow2 As DataRowView = dt전표.DefaultView(i)
                영문합 = CInt(brow2.Item("코드"))
                대변코드 = CDec(brow2.Item("대변코드"))
                차변코드번호 = CInt(brow2.Item("차변코드번호"))
                대변코드번호 = CInt(brow2.Item("대변코드번호"))
                전표코드 = CDec(brow2.Item("전표코드"))
                금액 = CDec(brow2.Item("금액"))
                대차회계목 = CStr(brow2.Item("적요"))
                ' These values are reset for every voucher so that a lookup miss or a skipped
                ' branch does not carry over the previous voucher's data.
                isItok = True
                jacha = 0 : daebyunInt = 0
                상대분개 = "" : 대차회계목발생 = ""

                줄위치 = dt계정.DefaultView.Find(차변코드번호)
                ' Find returns -1 when no account matches. 상대분개 then stays empty and jacha stays
                ' 0, and 0 falls into the Case Else branches below, so nothing is written on that
                ' side.
                If 줄위치 > -1 Then
                    상대분개 = dt계정.DefaultView(줄위치).Item("NANE")
                    jacha = dt계정.DefaultView(줄위치).Item("DR")
                End If
                줄위치 = dt계정.DefaultView.Find(대변코드번호)
                If 줄위치 > -1 Then
                    대차회계목발생 = dt계정.DefaultView(줄위치).Item("NANE")
                    daebyunInt = dt계정.DefaultView(줄위치).Item("DR")
                End If

                ' For 영문합 7 only, the name shown on the B side comes from MainUt.BISTR of the
                ' voucher's 대변코드 instead of the account lookup.
                If 영문합 = 7 Then
                    상대분개 = MainUt.BISTR(CInt(대변코드), 0, 0, "")
                End If

                ' 영문합 picks the layout, and every amount written is 전표코드 + 금액. Values not listed
                ' here write nothing and leave both cursors where they are.
                Select Case 영문합
                    Case 1, 5
                        ' Cases 1 and 5 always add a line to group A in columns D to F. Case 5
                        ' also puts the amount in group B, in the column chosen by jacha: 12 gives
                        ' M, 10 gives Q and 18 gives U. For example, 영문합 5 with jacha 10 fills D
                        ' to F on row A and Q, K and L on row B, and both cursors advance.
                        .Cells(담을줄A, cXLS("D")).Text = 상대분개
                        .Cells(담을줄A, cXLS("E")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                        .Cells(담을줄A, cXLS("F")).Text = 대차회계목
                        담을줄A = 담을줄A + 1

                        If 영문합 = 5 Then
                            Select Case jacha
                                Case 12
                                    .Cells(담을줄B, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄B, cXLS("Q")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄B, cXLS("U")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select

                            If isItok = True Then
                                .Cells(담을줄B, cXLS("K")).Text = 상대분개
                                .Cells(담을줄B, cXLS("L")).Text = 대차회계목
                                담을줄B = 담을줄B + 1
                            End If
                        End If

                    Case 2, 6, 7
                        .Cells(담을줄B, cXLS("K")).Text = 상대분개
                        .Cells(담을줄B, cXLS("L")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                        .Cells(담을줄B, cXLS("M")).Text = 대차회계목
                        담을줄B = 담을줄B + 1

                        If 영문합 = 6 Then
                            Select Case jacha ' jacha는 두배열 모두에 들어감.
                                Case 12
                                    .Cells(담을줄A, cXLS("E")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄A, cXLS("I")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄A, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select

                            If isItok = True Then
                                .Cells(담을줄A, cXLS("F")).Text = 상대분개
                                .Cells(담을줄A, cXLS("G")).Text = 대차회계목
                                담을줄A = 담을줄A + 1
                            End If
                        End If

                    Case 29
                        Select Case jacha
                            Case 12
                                .Cells(담을줄A, cXLS("E")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case 10
                                .Cells(담을줄A, cXLS("I")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case 18
                                .Cells(담을줄A, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                isItok = False
                        End Select

                        If isItok = True Then
                            .Cells(담을줄A, cXLS("F")).Text = 상대분개
                            .Cells(담을줄A, cXLS("G")).Text = 대차회계목
                            담을줄A = 담을줄A + 1
                        End If

                    ' Cases 8 and 30 write to group B only, in M, Q or U by jacha.
                    Case 8, 30
                        Select Case jacha
                            Case 12
                                .Cells(담을줄B, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case 10
                                .Cells(담을줄B, cXLS("Q")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case 18
                                .Cells(담을줄B, cXLS("U")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                            Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                isItok = False
                        End Select

                        If isItok = True Then
                            .Cells(담을줄B, cXLS("K")).Text = 상대분개
                            .Cells(담을줄B, cXLS("L")).Text = 대차회계목
                            담을줄B = 담을줄B + 1
                        End If

                    ' Case 11 can write to both groups. Group A is keyed on daebyunInt, the
                    ' credit-side account's DR. Group B is keyed on jacha and shows the
                    ' credit-side account name in K. The outer If already limits both keys to 12,
                    ' 10 or 18.
                    Case 11
                        If daebyunInt = 12 Or daebyunInt = 10 Or daebyunInt = 18 Then
                            Select Case daebyunInt
                                Case 12
                                    .Cells(담을줄A, cXLS("E")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄A, cXLS("I")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄A, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select
                            If isItok = True Then
                                .Cells(담을줄A, cXLS("F")).Text = 상대분개
                                .Cells(담을줄A, cXLS("G")).Text = 대차회계목
                                담을줄A = 담을줄A + 1
                            End If
                        End If
                        If jacha = 12 Or jacha = 10 Or jacha = 18 Then
                            Select Case jacha
                                Case 12
                                    .Cells(담을줄B, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄B, cXLS("Q")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄B, cXLS("U")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select
                            If isItok = True Then
                                .Cells(담을줄B, cXLS("K")).Text = 대차회계목발생
                                .Cells(담을줄B, cXLS("L")).Text = 대차회계목
                                담을줄B = 담을줄B + 1
                            End If
                        End If
                    ' Case 12 swaps the keys of case 11. Group A is keyed on jacha and shows the
                    ' credit-side name in F, and group B is keyed on daebyunInt.
                    Case 12
                        If jacha = 12 Or jacha = 10 Or jacha = 18 Then
                            Select Case jacha
                                Case 12
                                    .Cells(담을줄A, cXLS("E")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄A, cXLS("I")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄A, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select
                            If isItok = True Then
                                .Cells(담을줄A, cXLS("F")).Text = 대차회계목발생
                                .Cells(담을줄A, cXLS("G")).Text = 대차회계목
                                담을줄A = 담을줄A + 1
                            End If
                        End If
                        If daebyunInt = 12 Or daebyunInt = 10 Or daebyunInt = 18 Then
                            Select Case daebyunInt
                                Case 12
                                    .Cells(담을줄B, cXLS("M")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 10
                                    .Cells(담을줄B, cXLS("Q")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case 18
                                    .Cells(담을줄B, cXLS("U")).Text = TRG(전표코드 + 금액, xxPICGUM, "#").Trim
                                Case Else ' 리스가 대체로 들어오면 못들어가도록함
                                    isItok = False
                            End Select
                            If isItok = True Then
                                .Cells(담을줄B, cXLS("K")).Text = 상대분개
                                .Cells(담을줄B, cXLS("L")).Text = 대차회계목
                                담을줄B = 담을줄B + 1
                            End If
                        End If
                End Select
            Next

            AFILL(a합계, 0D)
            For row대차 = 83 To 183
                a합계(0) += drVAL(.Cells(row대차, cXLS("H")).Text, True)
                a합계(1) += drVAL(.Cells(row대차, cXLS("I")).Text, True)
                a합계(2) += drVAL(.Cells(row대차, cXLS("J")).Text, True)
                a합계(3) += drVAL(.Cells(row대차, cXLS("M")).Text, True)
                a합계(4) += drVAL(.Cells(row대차, cXLS("N")).Text, True)
                a합계(5) += drVAL(.Cells(row대차, cXLS("O")).Text, True)
            Next
            .Cells(184, cXLS("H")).Text = TRG(a합계(0), xxPICGUM, "#").Trim
            .Cells(184, cXLS("I")).Text = TRG(a합계(1), xxPICGUM, "#").Trim
            .Cells(184, cXLS("J")).Text = TRG(a합계(2), xxPICGUM, "#").Trim
            .Cells(184, cXLS("M")).Text = TRG(a합계(3), xxPICGUM, "#").Trim
            .Cells(184, cXLS("N")).Text = TRG(a합계(4), xxPICGUM, "#").Trim
            .Cells(184, cXLS("O")).Text = TRG(a합계(5), xxPICGUM, "#").Trim
            .Cells(185, cXLS("H")).Text = TRG(a합계(0) + a합계(1), xxPICGUM, "#").Trim
            .Cells(185, cXLS("M")).Text = TRG(a합계(3) + a합계(4), xxPICGUM, "#").Trim
        End With

        ' The finished funds sheet is cloned before fp is emptied. Removing sheets from the last
        ' index down keeps each remaining index valid while RemoveAt shifts the later ones.
        bk3 = FPUTIL.fpClone(f출력.fp.Sheets(0))

        For col대A = f출력.fp.Sheets.Count - 1 To 0 Step -1
            f출력.fp.Sheets.RemoveAt(col대A)
        Next

        ' The funds report becomes sheet 0, and the trial-balance pages follow.
        f출력.fp.Sheets.Add(FPUTIL.fpClone(bk3))

        col대A = 0
        For i = 0 To shMAX - 1
            f출력.fp.Sheets.Add(FPUTIL.fpClone(sh2(i)))
            col대A = col대A + 1
            ' col대A is 1 when the first page is named, so the pages are named 2.2, 2.3 and so on.
            ' With shMAX = 3 the workbook ends up with sheets 1.자금일보, 2.2, 2.3 and 2.4.
            f출력.fp.Sheets(col대A).SheetName = "2." & (col대A + 1)
        Next

        ' config.Page is reset and the print form is set to print as laid out, as a statement,
        ' without a print timestamp, before it is shown.
        config.Page = 0
        f출력.is그대로찍기모드 = True : f출력.is계산서 = True
        f출력.is인쇄일시표시 = False
        f출력.Text = "섬뜸철강"
        ' When cfg숫자 returns 0 for this module and template, the form opens as an MDI child of
        ' config.n메인폼; otherwise it opens as its own window.
        If cfg숫자(sbMODULE, EXCEL, "") = 0 Then
            f출력.MdiParent = config.n메인폼
        End If
        f출력.Show()
    End Sub

    ''' <summary>
    ''' It exits early, leaving the tables unset, if MISUCHECK or F전표읽기 returns False. It can also
    ''' stop after o마감 is created if ILMAGAMF returns False.
    ''' </summary>
    Private Sub F자료읽기(ByVal conn As OleDb.OleDbConnection)
        Dim sbDATA As String = ""
        Dim sbSQL, temp2 As String
        Dim i, j As Integer

        'JACT=MCOM->현금,전표일자<입력일자   2007.9.3 의 과거잔 수작업...field14<입력일자
        'JacaT := JacaT+MCOM->은행,전표일자=입력일자,전표형태<>2,5  2007.9.3 의 과거잔 수작업...field14<입력일자
        'ibGUM := ibGUM+MCOM->은행,전표일자=입력일자,전표형태=4    2007.9.3 의 과거잔 수작업...field14<입력일자

        'JBTH := JBTH+MCOM->은행,전표일자=입력일자,전표형태=1,5,8,11,30    2007.9.3 의 과거잔 수작업...field14<입력일자
        'JBTH := JBTH+MCOM->은행,전표일자=입력일자,전표형태=5     2007.9.3 의 과거잔 수작업...field14<입력일자
        'IGUM := IGUM+MCOM->은행,전표일자=입력일자,전표형태=2,6,12,28,29 2007.9.3 의 과거잔 수작업...field14<입력일자

        m작업일자 = oMama.MDAY1
        ' The month check runs before any voucher data is read.
        If MainUt.MISUCHECK("IL", MONTHCH2(m작업일자), Nothing) = False Then Exit Sub

        If oMama.F전표읽기(conn, True) = False Then Exit Sub

        ' o마감 is given the same data set, adapters, views and price object that oMama loaded, so
        ' the closing figures and this report come from one read.
        o마감 = New ILMAGAM
        o마감.ds = oMama.ds
        o마감.ap = oMama.ap
        o마감.ap월계 = oMama.ap월계
        o마감.dv전표 = oMama.dv전표
        o마감.dv월계 = oMama.dv월계
        o마감.oDatePrice = oMama.oDatePrice
        o마감.WORKDATE = m작업일자
        If o마감.ILMAGAMF(True) = False Then Exit Sub

        Dim jun월 As Integer = util.MONTH(CTOD(YEAR4(m작업일자)))
        Dim bringInFloatString As String = "ACT"

        ' The SELECT list begins with ACT and adds one carried-over column per month before jun월.
        ' For example, jun월 = 3 gives "ACT + 전월이월금01 + 전월이월금02", and jun월 = 1 leaves just "ACT".
        For i = 1 To jun월 - 1 '전월이월금[1월]+1월대차, 1~5월(전월이월금[1월~5월], 6월대차, 반제대차)
            bringInFloatString &= " + 전월이월금" & STRZERO(i, 2)
        Next

        Dim ad As OleDb.OleDbDataAdapter
        ' The table name is built from the first two characters of m작업일자, and only rows where 코드
        ' equals 차변코드번호 are read, ordered by 코드.
        sbSQL = "SELECT 코드, NANE, " & bringInFloatString _
        & " FROM 적요" & drLEFT(m작업일자, 2) _
        & " WHERE 코드=차변코드번호" & sbDATA _
        & " ORDER BY 코드"
        ad = New OleDb.OleDbDataAdapter(sbSQL, conn)
        dt계정 = New DataTable
        ad.Fill(dt계정)

        ' These decimal columns exist only in memory and are added after Fill. The loop below
        ' gives each row starting values.
        With dt계정.Columns
            .Add(New DataColumn("JAGUM", System.Type.GetType("System.Decimal")))
            .Add(New DataColumn("JACT", System.Type.GetType("System.Decimal")))
            .Add(New DataColumn("JBTH", System.Type.GetType("System.Decimal")))
            .Add(New DataColumn("IGUM", System.Type.GetType("System.Decimal")))
            .Add(New DataColumn("DR", System.Type.GetType("System.Decimal")))
            .Add(New DataColumn("JWOL", System.Type.GetType("System.Decimal")))    '2007.7.9
        End With

        Dim brow As DataRow
        ' For each account, JACT, JBTH, IGUM and DR start at zero. JACT then collects the
        ' carried-over amounts for months 1 to jun월 - 1, with NullToNum turning database nulls
        ' into numbers. JWOL keeps that opening JACT.
        For i = 0 To dt계정.Rows.Count - 1
            brow = dt계정.Rows(i)
            brow.Item("IGUM") = NullToNum(brow.Item("IGUM"))
            brow.Item("JACT") = 0
            brow.Item("JBTH") = 0
            brow.Item("IGUM") = 0
            brow.Item("DR") = 0
            For j = 1 To jun월 - 1
                brow.Item("JACT") += NullToNum(brow("전월이월금" & STRZERO(j, 2)))
            Next
            brow.Item("JWOL") = brow.Item("JACT")
        Next


        ' The query reads vouchers dated on or before m작업일자 from a table named by TXTBANG plus the
        ' first five characters of the date, joined to 차대변 on BW with a matching 전표형태, ordered by
        ' 대변코드. The loop below separates earlier-dated vouchers from same-day ones.
        sbSQL = "" _
        & "SELECT 전표일자, 전표형태, 대변코드번호, 대변코드, 차변코드번호, 차변코드, 금액, 적요" & vbCrLf _
        & " FROM (SELECT " & drLEFT(m작업일자, 2) & " AS BW, 전표갯수, 전표일자, 전표형태, 대변코드번호, 대변코드, 차변코드번호, 차변코드, 금액, 적요" _
        & " FROM " & TXTBANG & drLEFT(m작업일자, 5) & " WHERE 전표일자 <= '" & m작업일자 & "'    ) AS T LEFT JOIN 차대변 ON T.BW = 차대변.BW" _
        & " WHERE T.전표형태 = 차대변.전표형태" _
        & " ORDER BY 대변코드"
        ad = New OleDb.OleDbDataAdapter(sbSQL, conn)

        dt전표 = New DataTable
        ad.Fill(dt전표)

        Dim 계정코드 As Integer
        Dim 번호1, 전표형태, 번호2, 코드A, 번호3, 코드B As Integer
        Dim 일자 As String
        Dim 금액1, 금액2, 금액A, 금액B As Decimal
        For i = 0 To dt계정.Rows.Count - 1
            계정코드 = CInt(dt계정.Rows(i).Item(""))
            dt전표.DefaultView.RowFilter = "" & 계정코드 & "" & 계정코드 & ""
            For j = 0 To dt전표.DefaultView.Count - 1
                With dt전표.DefaultView(j)
                    번호1 = CInt(.Item(""))
                    전표형태 = CInt(.Item(""))
                    일자 = CStr(.Item(""))
                    번호2 = CInt(.Item(""))
                    코드A = CInt(.Item(""))
                    번호3 = CInt(.Item(""))
                    코드B = CInt(.Item(""))
                    금액1 = CDec(.Item(""))
                    금액2 = CDec(.Item(""))
                    금액A = CDec(.Item(""))
                    금액B = CDec(.Item(""))
                    temp2 = CStr(.Item(""))
                End With
                With dt계정.Rows(i)
                    ' A voucher dated before m작업일자 only goes through DAECHAF or DAECHAF2. A
                    ' voucher dated on m작업일자 goes through them too, and then through the 전표형태
                    ' switches below.
                    If 일자 < m작업일자 Then
                        ' A voucher whose 코드A and 코드B are both this account takes both branches,
                        ' so DAECHAF and DAECHAF2 are both applied.
                        If 계정코드 = 코드A Then
                            .Item("") += MainUt.DAECHAF(전표형태, 코드B, 금액A, 금액B)
                        End If
                        If 계정코드 = 코드B Then
                            .Item("") += MainUt.DAECHAF2(전표형태, 금액A, 금액B)
                        End If
                        .Item("") = .Item("")
                    End If
                    If 일자 = m작업일자 Then
                        If 계정코드 = 코드A Then
                            .Item("") += MainUt.DAECHAF(전표형태, 코드B, 금액A, 금액B)
                            Select Case 전표형태
                                ' Of these forms, 1 and 11 add 금액A + 금액B, and the others add only
                                ' 금액A.
                                Case 1, 5, 8, 11, 30, 31
                                    If 전표형태 = 1 Or 전표형태 = 11 Then
                                        .Item("") += 금액A + 금액B
                                    Else
                                        .Item("") += 금액A
                                    End If
                                ' Of these forms, only 2 adds both amounts, and 6, 12, 28 and 29
                                ' add 금액A alone.
                                Case 2, 6, 12, 28, 29
                                    If 전표형태 = 2 Then
                                        .Item("") += 금액A + 금액B
                                    Else
                                        .Item("") += 금액A
                                    End If
                            End Select
                            Select Case 전표형태
                                Case 1, 3
                                    .Item("") += 금액A + 금액B
                                Case 19
                                    .Item("") += 금액A
                                Case 2, 4, 16
                                    If 전표형태 = 2 Or 전표형태 = 4 Or (전표형태 = 16 Or 전표형태 = 20) And config.svHAJO_JAN = 1 Then
                                        .Item("") += 금액A + 금액B
                                    End If
                            End Select
                        End If
                        If 계정코드 = 코드B Then
                            .Item("") += MainUt.DAECHAF2(전표형태, 금액A, 금액B)
                            ' On the 코드B side, forms 11, 31 and 28 add 금액A, and form 12 adds 금액A +
                            ' 금액B.
                            Select Case 전표형태
                                Case 11, 31
                                    .Item("") += 금액A
                                Case 12
                                    .Item("") += 금액A + 금액B
                                Case 28
                                    .Item("") += 금액A
                            End Select
                            ' Forms 22 and 23 both add 금액A + 금액B, and any other form adds nothing
                            ' here.
                            Select Case 전표형태
                                Case 22
                                    .Item("") += 금액A + 금액B
                                Case 23
                                    .Item("") += 금액A + 금액B
                            End Select
                        End If
                    End If
                End With
            Next
        Next
    End Sub


End Class
