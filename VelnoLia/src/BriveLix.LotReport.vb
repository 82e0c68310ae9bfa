Imports System.Data.OleDb

Partial Public Class BriveLix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report in one pass: query the rows, collect the distinct 제조번호 values, split them
    ''' into two lists by filter, and build three row lists for the sheet (sc1 order lines, sc2
    ''' per-row category lines, sc3 per-number totals). It then fills a new frmPRINT sheet and
    ''' appends six summary rows. 진행단계 is set to 0, 1 and 2 as each stage is reached, and adcq is
    ''' set only at the very end.
    ''' </summary>
    Private Sub F제조번호현황()
        PBar1.Maximum = 3

        진행단계 = 0
        Dim 납기 As String, i As String, j As String
        Dim sSQL As String
        Dim da As OleDb.OleDbDataAdapter
        Dim conn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim dt As DataTable, dt2 As DataTable
        Dim i_dae, i_sub, g As Integer
        Dim lng수량합계, lng합계관리, lng전체합 As Decimal
        Dim lng라인 As Integer
        Dim lng양품, lng총계1 As Decimal
        Dim lng관리품합계, lng비매품합계, lng수리품합계, lng자체품합계 As Decimal
        Dim lng차종품합계, lng예비품합계, lng별도품합계, lng합재품합계, lng신제품합계 As Decimal
        Dim i_out As Integer

        ' i_out is -1 in head-office mode. Otherwise it is the position of 지점배열(0) in OUTARR,
        ' which is also -1 when 지점배열(0) is absent. It is used as the filter value at 88 and 138,
        ' so both modes can end up filtering on -1.
        If rd본사.Checked Then
            i_out = -1
        Else
            i_out = Array.IndexOf(OUTARR, 지점배열(0))
        End If

        da = New OleDbDataAdapter("", conn)
        dt2 = New DataTable
        da.Fill(dt2)
        dt2.DefaultView.Sort = "관리부서, 수주번호"

        ' The two queries differ only in their source table and extra condition. Both group by 구분,
        ' 부서, 수주번호 and 제조번호, summing 수량 plus 입고수정 per group, and both double single quotes in the
        ' spliced values.
        If rd본사.Checked Then
            ' The first LIKE requires 제조번호 to start with the cYY(adcv) text, and the second lets
            ' the adct text appear anywhere. For example, with a prefix P and a fragment F, a
            ' value must begin with P and contain F. Rows with 구분 59 are excluded.
            sSQL = "select 구분, 부서, 수주번호, 제조번호, sum((수량)+(입고수정)) as 수량 from bt해외실적납기정보 " _
              & "where 제조번호 like '" & Replace(cYY(adcv), "'", "''") & "%' and 제조번호 like '%" & Replace(adct, "'", "''") & "%' and 구분<>59 group by 구분, 부서, 수주번호, 제조번호 order by 부서, 수주번호"
        Else
            sSQL = "select 구분, 부서, 수주번호, 제조번호, sum((수량)+(입고수정)) as 수량 from bt해외실적납기출고정보 " _
              & "where 제조번호 like '" & Replace(cYY(adcv), "'", "''") & "%' and 제조번호 like '%" & Replace(adct, "'", "''") & "%' and 출고구분 =  group by 구분, 부서,  수주번호, 제조번호 order by 부서, 수주번호"
        End If
        da = New OleDbDataAdapter(sSQL, conn)
        dt = New DataTable
        da.Fill(dt)
        ' With no rows, the cursor is restored, 자료없음진행해제(False) is called and a message is shown
        ' before leaving. 진행단계 stays 0, adcq is not set, and no form is created.
        If dt.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            자료없음진행해제(False)
            MsgBox("조회할 데이터가 없습니다")
            Exit Sub
        End If

        진행단계 = 1

        ' adcm collects each distinct 제조번호 once, because ArrayList.IndexOf compares with Equals.
        ' Sort then orders them with the default comparer, which throws if the values are of
        ' mixed, non-comparable types.
        adcm = New ArrayList
        For i_sub = 0 To dt.Rows.Count - 1
            Dim dr As DataRow
            dr = dt.Rows(i_sub)
            If adcm.IndexOf(dr("제조번호")) = -1 Then
                adcm.Add(dr("제조번호"))
            End If
            dr = Nothing
        Next
        adcm.Sort()
        납기 = ""
        j = ""
        i = ""

        Dim sn1 As ArrayList = New ArrayList
        Dim sn2 As ArrayList = New ArrayList
        Dim sc1 As ArrayList = New ArrayList
        Dim sc2 As ArrayList = New ArrayList
        Dim sc3 As ArrayList = New ArrayList

        ' Every distinct value is tested against two filters. It goes into sn1 if the first filter
        ' matches any row and into sn2 if rows exist with 출고구분 equal to i_out. A value can land in
        ' both lists or in neither.
        For i_sub = 0 To adcm.Count - 1
            If rd본사.Checked Then
                dt.DefaultView.RowFilter = "관리부서 = " & adcm(i_sub) & " and 구분<>59"
            Else
                dt.DefaultView.RowFilter = "관리부서 = " & adcm(i_sub) & " and 수주번호=" & 지점배열(0)
            End If
            If dt.DefaultView.Count > 0 Then
                sn1.Add(adcm(i_sub))
            End If

            dt.DefaultView.RowFilter = "관리부서 = " & adcm(i_sub) & " and 출고구분=" & i_out
            If dt.DefaultView.Count > 0 Then
                sn2.Add(adcm(i_sub))
            End If
        Next

        진행단계 = 2

        ' The counters and labels are reset for each sn1 entry so that nothing carries over from
        ' the previous number. Rows are read in 제조번호, 구분 order, which decides which row supplies
        ' the labels.
        For i_sub = 0 To sn1.Count - 1
            lng양품 = 0
            lng전체합 = 0
            i = ""
            j = ""
            납기 = ""
            dt.DefaultView.RowFilter = "수주번호 = " & sn1(i_sub)
            dt.DefaultView.Sort = "제조번호, 구분"

            For i_dae = 0 To dt.DefaultView.Count - 1
                Dim dr As DataRowView = dt.DefaultView(i_dae)
                Select Case dr("구분")
                    Case 2, 4, 23
                        lng양품 += dr("수량")
                        ' j and i are taken only from the first good row (구분 2, 4 or 23) in that
                        ' sort order, and later good rows only add to lng양품.
                        If j = "" Then
                            j = NullToStr(dr("수주번호")) & "(양품)"
                            If rd본사.Checked Then
                                i = NullToStr(dr("부서"))
                            Else
                                i = NullToStr(dr("부서"))
                            End If
                        End If
                    Case 12
                        lng전체합 += dr("수량")
                End Select
                dr = Nothing
            Next i_dae

            ' An entry with no good row leaves j empty and adds no line. Otherwise it is new when
            ' the 구분 12 total is at least the good total. For example, good 100 and 구분 12 total
            ' 120 gives 신 규, added to lng총계1, while good 100 and 80 gives 증 량, added to lng수량합계.
            ' Both totals at 0 count as new.
            If j <> "" Then
                If lng전체합 >= lng양품 Then
                    납기 = " 신 규 "
                Else
                    납기 = " 증 량 "
                End If
                ' The text before the first pipe (the ASPACE and drSTR output) acts as a sort key,
                ' since sc1.Sort at 250 compares whole strings. The four pipe-separated fields
                ' after it are read back at 257 as fields 1 to 4.
                sc1.Add(ASPACE(i, 30) & drSTR(sn1(i_sub), 5) & "|" & i & "|" & 납기 & "|" & j & "|" & TRG(lng양품, xxPICGUM, ""))
                If 납기 = " 신 규 " Then
                    lng총계1 += lng양품
                Else
                    lng수량합계 += lng양품
                End If
            End If
        Next
        ' 납기 is reused here as a category label. Each matching row becomes one sc2 line, and its
        ' 수량 goes into one of five sums chosen by 제품구분: 57, 12, 18 or 127, 33 or 139, or anything
        ' else.
        dt.DefaultView.RowFilter = "관리부서 = " & i_out
        dt.DefaultView.Sort = "관리부서, 수주번호"
        For i_sub = 0 To dt.DefaultView.Count - 1
            Dim dr As DataRowView = dt.DefaultView(i_sub)
            Select Case NullToNum(dr("제품구분"))
                Case 57
                    납기 = " 차 종 "
                    lng합계관리 += dr("수량")
                Case 12
                    납기 = " 예 비 "
                    lng관리품합계 += dr("수량")
                Case 18, 127
                    납기 = " 별 도 "
                    lng비매품합계 += dr("수량")
                Case 33, 139
                    납기 = " 합 재 "
                    lng수리품합계 += dr("수량")
                Case Else
                    납기 = " 자 체 "
                    lng자체품합계 += dr("수량")
            End Select
            sc2.Add(New Object() {NullToStr(dr("관리부서")), 납기, "", TRG(dr("수량"), xxPICGUM, "")})
            dr = Nothing
        Next

        ' For each sn2 entry, 수량 is totalled over its rows. The labels and the category come from
        ' the first row only, and the whole total is then credited to that one category.
        For i_sub = 0 To sn2.Count - 1
            lng전체합 = 0
            i = ""
            j = ""
            납기 = ""
            dt.DefaultView.RowFilter = "수주번호 = " & sn2(i_sub) & " and 수주번호<>"
            dt.DefaultView.Sort = "제조번호, 구분"

            For i_dae = 0 To dt.DefaultView.Count - 1
                Dim dr As DataRowView = dt.DefaultView(i_dae)
                lng전체합 += dr("수량")
                If i = "" Then
                    i = NullToStr(dr("부서")) & "(양품)"
                    j = CStr(dr("수주번호"))
                    Select Case NullToNum(dr("제품구분"))
                        Case 57
                            납기 = " 차 종 "
                        Case 12
                            납기 = " 예 비 "
                        Case 18, 127
                            납기 = " 별 도 "
                        Case 33, 139
                            납기 = " 합 재 "
                        Case Else
                            납기 = " 자 체 "
                    End Select
                End If
                dr = Nothing
            Next i_dae
            ' This matches on the exact label strings, including their spaces, set at 179 to 187,
            ' so the two places must stay identical. With no rows, 납기 stays empty, no sum changes,
            ' and a blank line with a zero total is still added to sc3.
            Select Case 납기
                Case " 차 종 "
                    lng차종품합계 += lng전체합
                Case " 예 비 "
                    lng예비품합계 += lng전체합
                Case " 별 도 "
                    lng별도품합계 += lng전체합
                Case " 합 재 "
                    lng합재품합계 += lng전체합
                Case " 자 체 "
                    lng신제품합계 += lng전체합
            End Select
            sc3.Add(New Object() {i, 납기, j, TRG(lng전체합, xxPICGUM, "")})
        Next


        ' The new form is recorded in al독립폼 with an empty second element before it is configured.
        인쇄창 = New frmPRINT

        al독립폼.Add(New Object() {인쇄창, ""})
        With 인쇄창
            ' There are 13 header entries, matching sheet columns 0 to 12 as written below. Column
            ' 0 holds the row number, columns 1 to 4 hold sc1, columns 5 to 8 hold sc2 and columns
            ' 9 to 12 hold sc3.
            .spFIELD = New String(,) {{"    사용부서", "", ""},
            {"제조번호", "", ""},
            {"수주번호", "", ""},
            {"수주수량", "", ""},
            {"금액", xxPICGUM, "원"},
            {"생산진도일", "", ""},
            {"생산실적", "", ""},
            {"재고수량", "", ""},
            {"재고금액", xxPICGUM, "원"},
            {"출고수량", xxPICGUM, "원"},
            {"출고금액", xxPICGUM, "원"},
            {"합계수량", xxPICGUM, "원"},
            {"합계금액", xxPICGUM, "원"}}
            .spEXTEND = New String(,) {}
            .Text = "고객사별 제품 입출고재고"
            .Title = .Text
            .c환경폭디폴트 = ""

            .c환경폰트디폴트 = ""

        End With
        인쇄창.is차트지원 = False
        ' Every column is centered first, and the per-column right and left settings that follow
        ' then override it. Moving the range setting after them would undo those overrides.
        인쇄창.fpS.Columns(0, 인쇄창.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Columns(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        인쇄창.fpS.Columns(8, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        인쇄창.fpS.Columns(12, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        인쇄창.fpS.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ' A text cell type is applied to all columns, so every value is shown exactly as the text
        ' written into it.
        인쇄창.fpS.Columns(0, 인쇄창.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
        fp속성복사(인쇄창.fpS, myFp구매_Sheet1, False)

        인쇄창.SubTitle = {JIG_NAME_PR(addn, 지점배열), YEAR4(adct) & "년"}
        ' The row count is the longest of the three lists. For example, sc1 with 4 lines, sc2 with
        ' 7 and sc3 with 2 gives 7 rows, and the shorter lists leave blank cells below their last
        ' line.
        lng라인 = sc1.Count
        If sc2.Count > lng라인 Then lng라인 = sc2.Count
        If sc3.Count > lng라인 Then lng라인 = sc3.Count
        ' Only sc1 is sorted, just before output. sc2 and sc3 keep the order in which they were
        ' built.
        sc1.Sort()
        인쇄창.fpS.RowCount = lng라인

        For i_sub = 0 To 인쇄창.fpS.RowCount - 1
            ' Row numbers are 1-based, from 1 to the row count.
            인쇄창.fpS.Cells(i_sub, 0).Text = i_sub + 1
            If sc1.Count - 1 >= i_sub Then
                For i_dae = 0 To 3
                    인쇄창.fpS.Cells(i_sub, i_dae + 1).Text = drSPLIT(sc1(i_sub), "|", 5, 1000)(i_dae + 1)
                Next
            End If
            If sc2.Count - 1 >= i_sub Then
                For i_dae = 0 To 3
                    인쇄창.fpS.Cells(i_sub, i_dae + 5).Text = sc2(i_sub)(i_dae)
                Next
            End If
            If sc3.Count - 1 >= i_sub Then
                For i_dae = 0 To 3
                    인쇄창.fpS.Cells(i_sub, i_dae + 9).Text = sc3(i_sub)(i_dae)
                Next
            End If
        Next
        ' Six summary rows are appended after the data, and this first one gets a top border to
        ' separate it. Column 4 holds the sc1 totals, column 8 the sums from the sc2 loop and
        ' column 12 the sums from the sc3 loop.
        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(g, 0, g, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(g, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        인쇄창.fpS.Cells(g, 1).Text = "신　　규"
        인쇄창.fpS.Cells(g, 2).Text = "계"
        인쇄창.fpS.Cells(g, 4).Text = TRG(lng총계1, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 5).Text = "생　산"
        인쇄창.fpS.Cells(g, 6).Text = "양　품"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng합계관리, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "신제품계"
        인쇄창.fpS.Cells(g, 11).Text = "자체품계"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng차종품합계, xxPICGUM, "")

        ' Each further summary row is added by growing RowCount by one and recomputing g as the
        ' new last index.
        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1

        인쇄창.fpS.Cells(g, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        인쇄창.fpS.Cells(g, 1).Text = "증　　량"
        인쇄창.fpS.Cells(g, 2).Text = "계"
        인쇄창.fpS.Cells(g, 4).Text = TRG(lng수량합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 5).Text = "불　량"
        인쇄창.fpS.Cells(g, 6).Text = "수집고장"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng관리품합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "예비품계"
        인쇄창.fpS.Cells(g, 11).Text = "수리품계"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng예비품합계, xxPICGUM, "")

        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1

        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        인쇄창.fpS.Cells(g, 5).Text = "라인손실"
        인쇄창.fpS.Cells(g, 6).Text = "직접불합"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng비매품합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "차종품계"
        인쇄창.fpS.Cells(g, 11).Text = "비매품계"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng별도품합계, xxPICGUM, "")

        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1

        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        인쇄창.fpS.Cells(g, 5).Text = "고장수리"
        인쇄창.fpS.Cells(g, 6).Text = "수리손실"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng수리품합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "합재품계"
        인쇄창.fpS.Cells(g, 11).Text = "별도품계"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng합재품합계, xxPICGUM, "")

        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1

        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        인쇄창.fpS.Cells(g, 5).Text = "기타손실"
        인쇄창.fpS.Cells(g, 6).Text = "이 체"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng자체품합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "경인품계"
        인쇄창.fpS.Cells(g, 11).Text = "타공품계"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng신제품합계, xxPICGUM, "")

        인쇄창.fpS.RowCount += 1
        g = 인쇄창.fpS.RowCount - 1


        인쇄창.fpS.Cells(g, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(g, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        ' The grand-total row also gets a top border. For example, new 300 and increase 150 give
        ' 450 in column 4, while columns 8 and 12 each add their five category sums.
        인쇄창.fpS.Cells(g, 0, g, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, util_Farpoint.TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(g, 1).Text = "합    계 "
        인쇄창.fpS.Cells(g, 4).Text = TRG(lng총계1 + lng수량합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 5).Text = "양(내고장)"
        인쇄창.fpS.Cells(g, 8).Text = TRG(lng합계관리 + lng관리품합계 + lng비매품합계 + lng수리품합계 + lng자체품합계, xxPICGUM, "")
        인쇄창.fpS.Cells(g, 9).Text = "양(물량)"
        인쇄창.fpS.Cells(g, 12).Text = TRG(lng차종품합계 + lng예비품합계 + lng별도품합계 + lng합재품합계 + lng신제품합계, xxPICGUM, "")

        ' This flag is set only after a non-empty query has completed every stage above.
        adcq = True

    End Sub
End Class
