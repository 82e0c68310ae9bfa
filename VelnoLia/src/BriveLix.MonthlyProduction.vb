Imports System.Data.OleDb

Partial Public Class BriveLix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the monthly production and change sheet in two passes over one query result. The
    ''' first pass groups rows by date and then by ITEMCODE_RMK1 and feeds only the lower three
    ''' total rows. The second pass takes the rows of the day adct, groups them by ITEMCODE_RMK1 alone
    ''' and produces both the detail lines and the upper three total rows. The form fields adcm, addt
    ''' and 인쇄창 are overwritten on every call. adcq is set only when the sheet has been filled.
    ''' </summary>
    Private Sub F월간생산실적() '월간생산실적/증감현황
        PBar1.Maximum = 3
        Dim strSQL, strGUBUN, strREF, strREF_ALL As String, iROW, iROW_ALL, iDATE As Integer
        Dim dt As DataTable, i As Integer
        Dim isJIG As Boolean, isCHK As Boolean
        ' Accumulators, all starting at zero. XX1 and XX3 are reset for each item. XX2, XX4, XX6
        ' and XX8 collect the first-pass totals. XX5, XX7, XX9 and XX10 collect the second-pass
        ' totals.
        Dim XX1, XX3, XX5, XX7, XX8, XX6, XX4, XX2, XX9, XX10 As Decimal
        ' 진행단계 is raised from 0 to 1 to 2 as the method reaches each stage.
        진행단계 = 0
        ' The connection is never opened here; OleDbDataAdapter.Fill opens a closed connection
        ' itself and closes it again afterwards.
        Dim XXCN As New OleDbConnection(ConnStr)
        If rd증감현황_닛세이.Checked Then
            작업제목표시("1. 주조 금일 생산실적")
        Else
            작업제목표시("1. 주조 금일 생산실적(원기준)")
        End If
        ' Two query shapes are used. The rd본사 branch joins ITEMCODE exactly, matches jigs by
        ' JIGNAME and takes no jig-name filter. The other branch also computes NETWEIGHT and IFLAG
        ' and matches on the first 10 characters of ITEMCODE.
        If rd본사.Checked Then
            ' The inner SELECT sums REALQTY for each date, item, line and jig. The outer join to
            ' [인사관리$] attaches GBN by line and by jig name or code, so one grouped row can appear
            ' once per matching GBN.
            strSQL = "SELECT A.LOGDATE LOGDATE, A.WDATE WDATE, A.ITEMCODE_RMK1 ITEMCODE_RMK1, A.ITEMCODE_RMK2 ITEMCODE_RMK2, A.ITEMCODE_NAME ITEMCODE_NAME, " &
                        "A.REALQTY REALQTY, A.LINENO LINENO, A.JIGNAME JIGNAME, A.JIGCODE JIGCODE, I.GBN GBN " &
                        "FROM [인사관리$] I, ( " &
                        "SELECT '" & util.cYY(adcv) & "년 ' + LEFT(B.WDATE, 5) + '월' LOGDATE, " &
                        "B.WDATE WDATE, RMA.ITEMCODE_RMK1 ITEMCODE_RMK1, RMA.ITEMCODE_RMK2 ITEMCODE_RMK2, RMA.ITEMCODE_NAME ITEMCODE_NAME, " &
                        "SUM(B.REALQTY) REALQTY, B.LINENO LINENO, JIG.JIGNAME JIGNAME, B.JIGCODE JIGCODE " &
                        "FROM [주조외주-서대구_ONLINE] B LEFT OUTER JOIN [JIGCODE$] JIG ON B.JIGCODE=JIG.JIGCODE, [자재코드$] RMA " &
                        "WHERE B.ITEMCODE=RMA.ITEMCODE AND B.KIND <> 'T04' AND B.KIND <> 'D02' " &
                        "AND LEFT(B.WDATE, 5) = ? AND B.WDATE <= ? " &
                        "GROUP BY B.WDATE, RMA.ITEMCODE_RMK1, RMA.ITEMCODE_RMK2, B.LINENO, JIG.JIGNAME, B.JIGCODE, RMA.ITEMCODE_NAME) A " &
                        "WHERE I.라인=A.LINENO AND (I.JG=A.JIGNAME OR I.JIGCODE=A.JIGCODE) " &
                        "ORDER BY WDATE, ITEMCODE_RMK1, LINENO, JIGNAME, GBN"
        Else
            ' NETWEIGHT is the per-piece weight times REALQTY. When 메모 is '정전' the weight is taken
            ' from the gun, htuksoo and 지름 product instead of piecewt, with nulls counted as 0 for
            ' gun and htuksoo.
            strSQL = "SELECT A.LOGDATE LOGDATE, A.WDATE WDATE, A.ITEMCODE_RMK1 ITEMCODE_RMK1, A.ITEMCODE_RMK2 ITEMCODE_RMK2, A.ITEMCODE_NAME ITEMCODE_NAME, " &
                        "A.REALQTY REALQTY, A.NETWEIGHT NETWEIGHT, A.LINENO LINENO, A.JIGNAME JIGNAME, A.JIGCODE JIGCODE, A.IFLAG " &
                        ", I.GBN GBN " &
                        "FROM [인사관리$] I, ( " &
                        "SELECT '" & util.cYY(adcv) & "년 ' + LEFT(B.WDATE, 5) + '월' LOGDATE, " &
                        "B.WDATE WDATE, RMA.ITEMCODE_RMK1 ITEMCODE_RMK1, RMA.ITEMCODE_RMK2 ITEMCODE_RMK2, RMA.ITEMCODE_NAME ITEMCODE_NAME, " &
                        "SUM(B.REALQTY) REALQTY, " &
                        " SUM( ( case when b.메모='정전' then  IsNull(gun,0) * IsNull(htuksoo,0) * 지름 * 지름 * 지름 * 0.7 else piecewt end)*b.realqty) NETWEIGHT, " &
                        "B.LINENO LINENO, JIG.JIGNAME JIGNAME, B.JIGCODE JIGCODE, B.IFLAG IFLAG " &
                        "FROM [자재코드$] RMA, [주조외주-서대구_ONLINE] B LEFT OUTER JOIN [JIGCODE$] JIG ON B.JIGCODE=JIG.JIGCODE " &
                        "where LEFT ( B.ITEMCODE,10)=RMA.ITEMCODE AND B.KIND <> 'T04' AND B.KIND <> 'D02' " &
                        "AND LEFT(B.WDATE, 5) = ? AND B.WDATE <= ? " &
                        "AND JIG.JIGNAME like ? " &
                        "GROUP BY B.WDATE, RMA.ITEMCODE_RMK1, RMA.ITEMCODE_RMK2, B.LINENO, JIG.JIGNAME, B.JIGCODE, RMA.ITEMCODE_NAME, B.IFLAG) A " &
                        "WHERE I.라인=A.LINENO AND (I.JG=A.IFLAG OR I.JIGCODE=A.JIGCODE) " &
                        "ORDER BY WDATE, ITEMCODE_RMK1, LINENO, JIGNAME, GBN"
        End If
        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must stay
        ' in the same order as the ? marks in the SQL.
        Dim ADAPTER As New OleDbDataAdapter(strSQL, XXCN)
        ' The first ? is compared with LEFT(B.WDATE, 5) and the second is an upper bound on WDATE.
        ' Together they select the rows of adct's month up to and including adct itself.
        ADAPTER.SelectCommand.Parameters.AddWithValue("@WMONTH", CStr(util.drLEFT(adct, 5)))
        ADAPTER.SelectCommand.Parameters.AddWithValue("@WDATE", CStr(adct))
        If Not rd본사.Checked Then
            ' The wildcards on both sides match any JIGNAME that contains 지점배열(0) anywhere in it.
            ADAPTER.SelectCommand.Parameters.AddWithValue("@JIGNAME", "%" & 지점배열(0) & "%")
        End If
        dt = New DataTable()
        ADAPTER.Fill(dt)
        ' On an empty result the cursor is restored and 자료없음진행해제(False) is called. The method then
        ' returns before the sheet is built, so adcq keeps its earlier value.
        If dt.Rows.Count = 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            자료없음진행해제(False)
            MsgBox("해당자료가 존재하지 않습니다", MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If
        진행단계 = 1 '진행메세지
        strGUBUN = "" : strREF = "" : strREF_ALL = ""
        ' arrl holds the detail lines for the left column, where the first row's jig code is not
        ' in adcl. arrs holds those for the right column. arrs_ALL holds the distinct dates.
        Dim arrl As New System.Collections.ArrayList
        Dim arrs As New System.Collections.ArrayList
        Dim arrs_ALL As New System.Collections.ArrayList
        ' Because the query orders by WDATE, arrs_ALL ends up holding the distinct dates in
        ' ascending order.
        For iROW = 0 To dt.Rows.Count - 1
            With dt.Rows(iROW)
                If arrs_ALL.IndexOf(.Item("WDATE")) = -1 Then
                    arrs_ALL.Add(.Item("WDATE"))
                End If
            End With
        Next
        For iDATE = 0 To arrs_ALL.Count - 1
            dt.DefaultView.RowFilter = "WDATE='" & arrs_ALL(iDATE) & "'"
            ' adcm is rebuilt for each date as the distinct ITEMCODE_RMK1 values found on that
            ' date.
            adcm = New System.Collections.ArrayList
            For iROW_ALL = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(iROW_ALL)
                    If adcm.IndexOf(.Item("ITEMCODE_RMK1")) = -1 Then
                        adcm.Add(.Item("ITEMCODE_RMK1")) '절번호
                    End If
                End With
            Next
            adcm.Sort()
            For iROW = 0 To adcm.Count - 1
                ' Assigning 0 to isJIG and isCHK converts it to False, so every item starts with
                ' no jig decision made.
                XX1 = 0 : XX3 = 0 : strREF_ALL = "" : strREF = "" : strGUBUN = "" : isJIG = 0 : isCHK = 0
                dt.DefaultView.RowFilter = "WDATE='" & arrs_ALL(iDATE) & "' AND ITEMCODE_RMK1=" & adcm(iROW)
                ' The sort on IFLAG decides which row comes first, and so which row's JIGCODE
                ' fixes isJIG below.
                dt.DefaultView.Sort = "IFLAG"
                For i = 0 To dt.DefaultView.Count - 1
                    With dt.DefaultView.Item(i)
                        ' addt is set from every row, but it is only read inside the GBN 1, 3 and
                        ' 22 branch.
                        addt = Convert.ToInt32(util.NullToNum(.Item("JIGCODE")))
                        ' GBN 1, 3 and 22 add REALQTY plus NETWEIGHT to XX1. GBN 11 adds only
                        ' NETWEIGHT to XX3. Any other GBN is ignored.
                        Select Case .Item("GBN")
                            Case 1, 3, 22
                                XX1 = XX1 + (.Item("REALQTY") + .Item("NETWEIGHT"))
                                ' The jig decision is taken once per item, from its first GBN 1, 3
                                ' or 22 row. Later rows with other jig codes do not change it.
                                If Not isCHK Then
                                    If adcl.IndexOf(addt) > -1 Then isJIG = True Else isJIG = False
                                    isCHK = True
                                End If
                                ' The label and ITEMCODE_RMK1 also come from that first qualifying
                                ' row; the label is the item name followed by "내(".
                                If strREF = "" Then
                                    strREF = util.NullToStr(.Item("ITEMCODE_NAME")) & "내("
                                    strREF_ALL = util.NullToStr(.Item("ITEMCODE_RMK1"))
                                End If
                            Case 11
                                XX3 = XX3 + .Item("NETWEIGHT")
                        End Select
                    End With
                Next
                ' An item with no GBN 1, 3 or 22 row leaves strREF empty, so it is skipped and
                ' adds to no total.
                If strREF = "" Then
                Else
                    ' A tie counts as "후$". For example, XX1 = 120 with XX3 = 150 or 120 gives
                    ' "후$", while XX3 = 80 gives "정$".
                    If XX3 >= XX1 Then
                        strGUBUN = "후$"
                    Else
                        strGUBUN = "정$"
                    End If
                    ' First-pass buckets are: jig and "후$" to XX6, jig and "정$" to XX2, no jig and
                    ' "후$" to XX8, no jig and "정$" to XX4.
                    If isJIG Then
                        If strGUBUN = "후$" Then
                            XX6 = XX6 + XX1
                        Else
                            XX2 = XX2 + XX1
                        End If
                    Else
                        If strGUBUN = "후$" Then
                            XX8 = XX8 + XX1
                        Else
                            XX4 = XX4 + XX1
                        End If
                    End If
                End If
            Next
        Next
        진행단계 = 2 '진행메세지
        'ALL
        dt.DefaultView.RowFilter = "WDATE LIKE '%" & adct & "%'"
        adcm = New System.Collections.ArrayList
        For iROW_ALL = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(iROW_ALL)
                If adcm.IndexOf(.Item("ITEMCODE_RMK1")) = -1 Then
                    adcm.Add(.Item("ITEMCODE_RMK1")) '절번호
                End If
            End With
        Next
        adcm.Sort()
        For iROW = 0 To adcm.Count - 1
            ' This is the same per-item reset and classification as the first pass. The
            ' differences are that each item also becomes a detail line, and it feeds a separate
            ' set of totals.
            XX1 = 0 : XX3 = 0 : strREF_ALL = "" : strREF = "" : strGUBUN = "" : isJIG = 0 : isCHK = 0
            dt.DefaultView.RowFilter = "WDATE LIKE '%" & adct & "%' AND ITEMCODE_RMK1=" & adcm(iROW)
            dt.DefaultView.Sort = "IFLAG"
            For i = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(i)
                    addt = Convert.ToInt32(util.NullToNum(.Item("JIGCODE")))
                    Select Case .Item("GBN")
                        Case 1, 3, 22
                            XX1 = XX1 + (.Item("REALQTY") + .Item("NETWEIGHT"))
                            If Not isCHK Then
                                If adcl.IndexOf(addt) > -1 Then isJIG = True Else isJIG = False
                                isCHK = True
                            End If
                            If strREF = "" Then
                                strREF = util.NullToStr(.Item("ITEMCODE_NAME")) & "내("
                                strREF_ALL = util.NullToStr(.Item("ITEMCODE_RMK1"))
                            End If
                        Case 11
                            XX3 = XX3 + .Item("NETWEIGHT")
                    End Select
                End With
            Next
            If strREF = "" Then
            Else
                If XX3 >= XX1 Then
                    strGUBUN = "후$"
                Else
                    strGUBUN = "정$"
                End If
                If isJIG Then
                    ' The four elements are item number, "후$"/"정$" flag, label and quantity
                    ' formatted by util.TRG with xxPICGUM. They fill columns 5 to 8 of the sheet.
                    arrs.Add(New Object() {strREF_ALL, strGUBUN, strREF, util.TRG(XX1, xxPICGUM, "")}) '절번호,구분,품명,수량
                    If strGUBUN = "후$" Then
                        XX7 = XX7 + XX1
                    Else
                        XX10 = XX10 + XX1
                    End If
                Else
                    ' Non-jig items go to arrl and fill columns 1 to 4. XX5 takes the "후$" items
                    ' and XX9 the "정$" items.
                    arrl.Add(New Object() {strREF_ALL, strGUBUN, strREF, util.TRG(XX1, xxPICGUM, "")}) '절번호,구분,품명,수량
                    If strGUBUN = "후$" Then
                        XX5 = XX5 + XX1
                    Else
                        XX9 = XX9 + XX1
                    End If
                End If
            End If
        Next
        '차대
        인쇄창 = New frmPRINT
        ' The new print form is registered in al독립폼, paired with an empty string.
        al독립폼.Add(New Object() {인쇄창, ""})
        ' spFIELD is a 9 by 3 grid of header-box labels; two of its rows carry config.xxPICGUM.
        인쇄창.spFIELD = New String(,) {{"인사", "", ""}, _
                                      {"생산", "", ""}, _
                                      {"관리", "", ""}, _
                                      {"부장", "", ""}, _
                                      {"", config.xxPICGUM, ""}, _
                                      {"확인", "", ""}, _
                                      {"", "", ""}, _
                                      {"결재", "", ""}, _
                                      {"", config.xxPICGUM, ""}}
        ' New String(-1, -1) {} is an empty two-dimensional array, so no extended header rows are
        ' passed.
        인쇄창.spEXTEND = New String(-1, -1) {}
        인쇄창.Text = "월간생산실적"
        인쇄창.Title = 인쇄창.Text
        인쇄창.c환경폭디폴트 = "10000"
        인쇄창.c환경폰트디폴트 = GridFont.D
        인쇄창.is차트지원 = False
        ' Alignment is set broad first and narrowed afterwards. All columns are centred, then
        ' quantity columns 4 and 8 are right-aligned, and text columns 1, 3, 5 and 7 are
        ' left-aligned. Reordering these lines would change the result.
        인쇄창.fpS.Columns(0, 인쇄창.fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Columns(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        인쇄창.fpS.Columns(8, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        인쇄창.fpS.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        인쇄창.fpS.Columns(0, 인쇄창.fpS.ColumnCount - 1).CellType = New FarPoint.Win.Spread.CellType.TextCellType
        fp속성복사(인쇄창.fpS, myfp판매일보_Sheet1, False)
        인쇄창.SubTitle = New String() {JIG_NAME_PR(addn, 지점배열), YEAR4(adct) & "년 월간 생산실적/증감현황"}
        ' The heading of the right-hand half switches on rd증감현황_모토바리오, whereas the progress
        ' heading above switches on rd증감현황_닛세이.
        If rd증감현황_모토바리오.Checked Then
            인쇄창.fpS.ColumnHeader.Cells(0, 5).Text = "모토바리오"
        Else
            인쇄창.fpS.ColumnHeader.Cells(0, 5).Text = "닛세이"
        End If
        ' Both lists share one set of rows, so the row count is the longer of the two. With 7 left
        ' items and 4 right items, rows 4 to 6 have an empty right half.
        인쇄창.fpS.RowCount = IntIF(arrl.Count > arrs.Count, arrl.Count, arrs.Count)
        Dim iR, i4 As Integer
        For iR = 0 To 인쇄창.fpS.RowCount - 1
            ' Column 0 holds a 1-based line number. Element k of a detail line goes to column k+1
            ' on the left and k+5 on the right.
            인쇄창.fpS.Cells(iR, 0).Text = iR + 1
            If arrl.Count - 1 >= iR Then
                For i4 = 0 To 3
                    인쇄창.fpS.Cells(iR, i4 + 1).Text = arrl(iR)(i4)
                Next
            End If
            If arrs.Count - 1 >= iR Then
                For i4 = 0 To 3
                    인쇄창.fpS.Cells(iR, i4 + 5).Text = arrs(iR)(i4)
                Next
            End If
        Next iR
        ' Six total rows are appended. The first three come from the second pass, with XX5/XX7,
        ' then XX9/XX10, then their sums. The last three come from the first pass, with XX8/XX6,
        ' then XX4/XX2, then their sums. Column 4 always holds non-jig totals and column 8 jig
        ' totals.
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        ' A top border separates the first total row from the detail lines. The same border is
        ' also drawn on each 합계 row and on the row that starts the first-pass block.
        인쇄창.fpS.Cells(i4, 0, i4, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 1).Text = "동일품목"
        인쇄창.fpS.Cells(i4, 2).Text = "정"
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX5, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "동일품목"
        인쇄창.fpS.Cells(i4, 6).Text = "후"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX7, config.xxPICGUM, "")
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 1).Text = "타주물"
        인쇄창.fpS.Cells(i4, 2).Text = "정"
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX9, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "타주물"
        인쇄창.fpS.Cells(i4, 6).Text = "후"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX10, config.xxPICGUM, "")
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 0, i4, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(i4, 1).Text = "합계"
        ' The left total is the sum of the two left values above it, XX5 and XX9; the right total
        ' is XX7 plus XX10.
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX5 + XX9, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "합계"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX7 + XX10, config.xxPICGUM, "")
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(i4, 0, i4, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 1).Text = "동일품목"
        인쇄창.fpS.Cells(i4, 2).Text = "정"
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX8, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "동일품목"
        인쇄창.fpS.Cells(i4, 6).Text = "후"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX6, config.xxPICGUM, "")
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 1).Text = "타주물"
        인쇄창.fpS.Cells(i4, 2).Text = "정"
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX4, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "타주물"
        인쇄창.fpS.Cells(i4, 6).Text = "후"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX2, config.xxPICGUM, "")
        인쇄창.fpS.RowCount += 1 : i4 = 인쇄창.fpS.RowCount - 1
        인쇄창.fpS.Cells(i4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        인쇄창.fpS.Cells(i4, 0, i4, 인쇄창.fpS.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
        인쇄창.fpS.Cells(i4, 1).Text = "합계"
        ' The left total here is XX8 plus XX4, and the right total is XX6 plus XX2.
        인쇄창.fpS.Cells(i4, 4).Text = TRG(XX8 + XX4, config.xxPICGUM, "")
        인쇄창.fpS.Cells(i4, 5).Text = "합계"
        인쇄창.fpS.Cells(i4, 8).Text = TRG(XX6 + XX2, config.xxPICGUM, "")
        ' adcq is only set once every row of the sheet has been written.
        adcq = True
    End Sub

End Class
