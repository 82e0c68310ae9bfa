Imports ed6Ijd6V48tSg9p6EG

Partial Public Class JEGOINQR : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills lstItem with one row per entry of dt_pub's DefaultView, working out each laid-out
    ''' column from the row itself, from helper objects or from lookup tables. It first builds
    ''' only the helpers whose columns f품목 reports as present: a per-customer price lookup, two
    ''' lot counters, and branch, head-office and box stock objects. When branch or
    ''' incoming/outgoing columns are shown, it opens one OleDb connection to load branch stock
    ''' and incoming and outgoing totals. The per-row loop writes every field from column 3 up,
    ''' then the extended columns, colours and fonts. Afterwards the grid may be sorted and its
    ''' first cell selected, and a slow load can prompt a settings change.
    ''' </summary>
    Private Sub F품목목록채우기(Optional 성별 As Boolean = False)
        ' Returns at once when this check holds, before the cursor, the timing values or the
        ' grid are touched.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(12976) Then Return
        ' abzz and acaa are taken here and handed together to F서버시계교정 as the last step of this
        ' method.
        abzz = util.ToMiliSECOND(Now)
        acaa = config.x서버시계
        Cursor = Cursors.WaitCursor
        Dim o매장재고 As C매장재고 = Nothing
        Dim o박스재고 As C박스재고 = Nothing
        Dim o본사재고 As C본사재고 = Nothing
        ' Sized to dt_pub.Rows.Count so that entry i matches row i of the table rather than of
        ' the view. It stays all zeros unless the customer block below fills it.
        Dim a매출대표ID(dt_pub.Rows.Count - 1) As Integer
        Dim a전송데이터() As String = New String() {}
        ' f품목.pos gives the grid column for a field name, or -1 when that field is not laid
        ' out. This pattern decides which helpers and queries are built at all.
        If p거래처코드 > 0 AndAlso f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337436), False, True) > -1 Then
            For i = 0 To dt_pub.Rows.Count - 1
                ' Missing values become 0 through NullToNum, so rows without an ID put zeros
                ' in the array passed to 최종매출단가.
                a매출대표ID(i) = Convert.ToInt32(util.NullToNum(dt_pub.Rows(i)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337452))))
            Next
            MAINUT3.최종매출단가(util.DTOC(Now, False, 0), p거래처코드, a매출대표ID, a전송데이터)
        End If
        Dim i조회일자 As String = ""
        ' An empty i조회일자 stands for no date limit. It is passed to every stock helper built
        ' below.
        If ck재고일자적용.Checked Then i조회일자 = util.DTOC(dt재고일자.Value, False, 0)
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337464), False, True) > -1 Then
            o로트수량1 = New ITEM_로트(Me, False)
        End If
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337476), False, True) > -1 Then
            o로트수량2 = New ITEM_로트(Me, True)
        End If
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337492), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337504), False, True) > -1 Then
            ' The header texts are rewritten before C매장재고 is built, and only when their
            ' columns exist.
            If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337520), False, True) > -1 Then lstItem.ColumnHeader.Cells(0, f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337532), False, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337544)
            If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337556), False, True) > -1 Then lstItem.ColumnHeader.Cells(0, f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337572), False, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337588)
            o매장재고 = New C매장재고(dt_pub, lstItem, f품목, i조회일자)
        End If

        ' With svFJEGO = 0, head-office stock is bound to the query date and needed by many
        ' columns. With svFJEGO >= 1, only two columns need it and no date is given to the
        ' constructor.
        If config.svFJEGO = 0 AndAlso (f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337604), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337612), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337624), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337636), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337644), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337658), False, True) > -1 Or f품목.pos(config.cfgFPHANG1 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337670), False, True) > -1 Or f품목.pos(config.cfgFPHANG2 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337678), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337686), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337700), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337710), False, True) > -1) Then
            o본사재고 = New C본사재고(dt_pub, lstItem, f품목, i조회일자)
        ElseIf config.svFJEGO >= 1 AndAlso (f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337724), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337736), False, True) > -1) Then
            o본사재고 = New C본사재고(dt_pub, lstItem, f품목, "")
        End If
        ' Applied after construction, so the date condition reaches o본사재고 even in the svFJEGO
        ' >= 1 branch, which passed an empty date.
        If ck재고일자적용.Checked AndAlso o본사재고 IsNot Nothing Then o본사재고.ddate조건 = util.DTOC(dt재고일자.Value, False, 0)

        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337748), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337760), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337772), False, True) > -1 Then
            If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337788), False, True) > -1 Then lstItem.ColumnHeader.Cells(0, f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337804), False, True)).Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337820)
            o박스재고 = New C박스재고(dt_pub, lstItem, f품목, i조회일자)
        End If

        ' aLOT and dt지점현재고 are declared outside the block so that the per-row loop can use
        ' them. When the block is skipped they stay empty.
        Dim aLOT() As Integer = New Integer() {}
        Dim dt지점현재고 As New DataTable
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337836), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337852), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337868), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337880), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337896), False, True) > -1 Or f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337910), False, True) > -1 Then
            Dim mydb As New System.Data.OleDb.OleDbConnection(config.ConnStr)
            mydb.Open()
            Dim i As Integer
            ' Collects every positive OUTARR entry for indices 1 to xxJIEA. For example,
            ' OUTARR values 3, 0 and 7 give aLOT {3, 7}.
            For i = 1 To config.xxJIEA
                If config.OUTARR(i) > 0 Then util.AADD(aLOT, config.OUTARR(i))
            Next
            Dim sTEMP As String = ""
            For i = 0 To aLOT.Length - 1
                sTEMP &= aLOT(i) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337922)
            Next
            ' Keeps all but the last character of the joined list, dropping what was appended
            ' after the final lot code.
            sTEMP = util.drLEFT(sTEMP, sTEMP.Length - 1)
            Dim ad As System.Data.OleDb.OleDbDataAdapter
            ' Without any lots, the branch-stock query and its calculation are skipped and
            ' dt지점현재고 stays with no rows.
            If sTEMP.Trim.Length > 0 Then
                ' The SQL text is assembled from the year of config.x가상시계, passed through cYY,
                ' and the lot list in sTEMP.
                ad = New System.Data.OleDb.OleDbDataAdapter(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2337928) & util.cYY(config.x가상시계.Year) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338030) & sTEMP & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338090), mydb)
                ad.Fill(dt지점현재고)
                Dim c지점현재고 As New C매장재고(dt지점현재고)
                ' c지점현재고 wraps dt지점현재고 and is given the still-open connection and the same lot
                ' list.
                c지점현재고.F지점현재고산출(mydb, sTEMP)
                dt지점현재고.DefaultView.Sort = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338096)
            End If

            ad = New System.Data.OleDb.OleDbDataAdapter(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338118), mydb)
            dt입고계 = New DataTable : ad.Fill(dt입고계) : dt입고계.DefaultView.Sort = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338216)
            ad = New System.Data.OleDb.OleDbDataAdapter(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338236), mydb)
            dt출고계 = New DataTable : ad.Fill(dt출고계) : dt출고계.DefaultView.Sort = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338332)

            ' The connection is closed only on this path. An exception thrown by any Fill
            ' above would leave it open.
            mydb.Close()
        End If
        ' Resetting to 0 first clears the rows, and with them the cell types, colours and
        ' fonts of the previous load.
        lstItem.RowCount = 0
        Try
            ' If the grid rejects the new count, a critical error is recorded in
            ' config.xErrorCritical and the form closes without filling anything.
            lstItem.RowCount = dt_pub.DefaultView.Count
        Catch ex As Exception
            config.xErrorCritical.발생Code = 1
            config.xErrorCritical.에러제목 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338352)
            config.xErrorCritical.에러메시지 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338380)
            Me.Close() : Return
        End Try
        Dim i행 As Integer = 0
        ' Rows are read in the view's order, so grid row i행 follows the view's current sort
        ' and filter, not dt_pub.Rows.
        For i행 = 0 To dt_pub.DefaultView.Count - 1 'DataView
            Dim k As Integer = i행
            Dim dt As DataRowView = dt_pub.DefaultView.Item(i행)
            ' i재고 starts as the row's stock but several cases reassign it. Because it lives
            ' for the whole row, later columns of that row see the value left by earlier ones.
            Dim i재고 As Decimal = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338614))
            Dim i품목 As Integer = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338626))
            Dim i필드 As Integer
            ' Columns 0 to 2 are not filled here. In spFIELD, slot 0 is the field key matched
            ' below, slot 1 the display format and slot 3 the source column name.
            For i필드 = 3 To f품목.spFIELD.GetUpperBound(0)
                Dim x1 As String = f품목.spFIELD(i필드, 3)
                Dim 변환값
                ' When the source name in slot 3 does not contain the marker string, the value
                ' comes straight from the row under that name. Everything else is computed by
                ' key.
                If util.drAT(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338638), x1, False) = 0 Then
                    변환값 = dt(x1)
                    Select Case x1
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338646)
                            ' A configuration value of 1 blanks this one column while leaving
                            ' the other direct reads unchanged.
                            If util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338658), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338672), "") = 1 Then
                                변환값 = ""
                            End If
                    End Select
                ElseIf config.cfgFPHANG3.Trim <> "" AndAlso f품목.spFIELD(i필드, 3) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338678) Then
                    변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338708))
                Else
                    Select Case f품목.spFIELD(i필드, 0)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338720)
                            Dim p As Integer = Array.IndexOf(a매출대표ID, dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338736)))
                            If p > -1 Then
                                변환값 = a전송데이터(p)
                            Else
                                변환값 = 0
                            End If
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338748) : 변환값 = ItemUT.F대대분류명(dt대대분류, dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338762)))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338782) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338794))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338806) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338820))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338840) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338848))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338860) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338872))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338886) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338894))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338906) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338916))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338930) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338940))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338954) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338966))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338980) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2338988))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339000) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339010))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339022) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339034))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339052) : 변환값 = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339064))

                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339078) ' 세무처리
                            Dim i세무 As Integer = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339086))
                            ' An out-of-range code falls back to entry 0. For example, with
                            ' three labels, a code of 5 shows a세무처리(0).
                            If i세무 >= 0 And i세무 <= config.a세무처리.Length - 1 Then
                                변환값 = config.a세무처리(i세무)
                            Else
                                변환값 = config.a세무처리(0)
                            End If
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339096) '입고박스수량'
                            ' Box figures are computed only when cfgFJUNINP5 is 5. Otherwise a
                            ' fixed string is shown.
                            If config.cfgFJUNINP5 = 5 Then
                                변환값 = o박스재고.F박스재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339108)))(0)
                            Else
                                변환값 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339120)
                            End If
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339136) '미출고박스수량
                            If config.cfgFJUNINP5 = 5 Then
                                변환값 = o박스재고.F박스재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339148)))(1)
                            Else
                                변환값 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339160)
                            End If
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339176) : 변환값 = o본사재고.F본사재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339188)))(0)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339200) : 변환값 = o본사재고.F본사재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339212)))(2)
                        ' The same branch-stock lookup serves two columns, chosen by the
                        ' Boolean flag.
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339224) : 변환값 = o매장재고.F지점재고값(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339236)), False)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339248) : 변환값 = o매장재고.F지점박스재고값(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339264)))
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339276) : 변환값 = o매장재고.F지점재고값(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339292)), True)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339304), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339314)
                            ' Head-office stock replaces the row's stock here, whatever
                            ' svFJEGO is.
                            i재고 = o본사재고.F본사재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339328)))(1)
                            Dim 이동예약수량 As Decimal = util.NullToNum(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339340)))
                            Dim i지점예약박스재고 As Decimal = 0
                            Dim i지점입고박스환산 As Integer = 0
                            Dim i대표ID As Integer = Convert.ToInt32(util.NullToNum(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339350))))
                            ' Find needs the view's Sort to be keyed on the representative ID.
                            ' A miss leaves the reserved box stock at 0.
                            Dim p As Integer = dtm_지점예약박스재고.DefaultView.Find(i대표ID)
                            If p > -1 Then
                                i지점예약박스재고 = util.NullToNum(dtm_지점예약박스재고.DefaultView.Item(p)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339368)))
                            End If
                            p = dtm_지점입고박스환산.DefaultView.Find(i대표ID)
                            If p > -1 Then
                                i지점입고박스환산 = Convert.ToInt32(util.NullToNum(dtm_지점입고박스환산.DefaultView.Item(p)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339382))))
                            End If
                            ' With neither a move reservation nor a box conversion, the
                            ' head-office stock is shown as it is, or through Ea2Box with 0 as
                            ' its first argument.
                            If 이동예약수량 = 0 And i지점입고박스환산 = 0 Then
                                If f품목.spFIELD(i필드, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339392) Then
                                    변환값 = i재고
                                Else
                                    변환값 = MainUt.Ea2Box(0, i재고, True, 0, 0, False)
                                End If
                            Else
                                '예약수량 계산 > 이동예약포함 출고가능수량계산
                                Dim i예약재고 As Decimal = i재고
                                If 이동예약수량 > 0 Then
                                    ' A positive move reservation adds reserved boxes times
                                    ' the reserved quantity. For example, stock 10, 2 reserved
                                    ' boxes and a reservation of 3 give 10 + 2*3 = 16.
                                    i예약재고 += (i지점예약박스재고 * 이동예약수량)
                                Else
                                    ' Otherwise the stock is scaled by the box conversion and
                                    ' the reserved boxes are added. For example, 10 * 12 + 5 =
                                    ' 125.
                                    i예약재고 = i예약재고 * i지점입고박스환산 + i지점예약박스재고
                                End If
                                If f품목.spFIELD(i필드, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339402) Then
                                    변환값 = i예약재고
                                Else
                                    변환값 = MainUt.Ea2Box(이동예약수량 + i지점입고박스환산, i예약재고, True, 0, 0, False)
                                End If
                            End If
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339412) : 변환값 = util.NullToNum(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339424))) '예약수량
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339434), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339442), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339450), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339462), config.cfgFPHANG1 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339476), config.cfgFPHANG2 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339484), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339492), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339506), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339514), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339526)
                            ' With svFJEGO above 0, i재고 keeps the row's stock or whatever an
                            ' earlier column of this row left in it.
                            If config.svFJEGO = 0 Then
                                i재고 = o본사재고.F본사재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339538)))(1)
                            End If
                            Select Case f품목.spFIELD(i필드, 0)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339550), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339558)  '구매필요수량
                                    ' Shortfall is the row's target quantity minus stock,
                                    ' clamped at zero. For example, 8 - 10 = -2 gives 0, while
                                    ' 15 - 10 gives 5.
                                    Dim i구매필요수량 As Decimal = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339570)) - i재고
                                    i구매필요수량 = IIf(i구매필요수량 > 0, i구매필요수량, 0)
                                    ' One key shows the shortfall quantity. The other
                                    ' multiplies it by a row price and formats it with
                                    ' xxPICGUM.
                                    If f품목.spFIELD(i필드, 0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339584) Then
                                        변환값 = i구매필요수량
                                    Else
                                        변환값 = util.TRG(i구매필요수량 * dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339592)), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339604))
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339610) : 변환값 = util.TRG(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339622)) * dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339636)), config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339648))
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339654)  '품목구분
                                    Dim 품목구분 As Integer = dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339662))
                                    Dim b색상 As String = util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339678)))
                                    ' An out-of-range category falls back to the label at
                                    ' index 0, as for the tax codes.
                                    If 품목구분 >= 0 And 품목구분 <= config.a품목구분.Length - 1 Then
                                        변환값 = config.a품목구분(품목구분)
                                    Else
                                        변환값 = config.a품목구분(0)
                                    End If
                                    ' i수량1열 is the cell that gets coloured. Without it only the
                                    ' label is set and the colouring below is skipped.
                                    If i수량1열 <= -1 Then Exit Select
                                    ' A stored colour string is split into two HTML colours,
                                    ' background first and foreground second. It also colours
                                    ' the i수량2열 column when that column is present.
                                    If b색상.Trim.Length > 0 AndAlso b색상 <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339692) Then
                                        Dim arr() As String = util.drSPLIT(b색상, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339730), 2, 1000)
                                        lstItem.Cells(i행, i수량1열).BackColor = ColorTranslator.FromHtml(arr(0))
                                        lstItem.Cells(i행, i수량1열).ForeColor = ColorTranslator.FromHtml(arr(1))
                                        If i수량2열 > -1 Then
                                            lstItem.Cells(i행, i수량2열).BackColor = ColorTranslator.FromHtml(arr(0))
                                            lstItem.Cells(i행, i수량2열).ForeColor = ColorTranslator.FromHtml(arr(1))
                                        End If
                                    Else
                                        ' Stock below the row's threshold turns the cell
                                        ' salmon, but only when a certain column is absent
                                        ' from the layout. Otherwise the colour depends on the
                                        ' category.
                                        If i재고 < dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339736)) And f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339750), False, True) = -1 Then
                                            lstItem.Cells(i행, i수량1열).BackColor = Color.FromArgb(255, 153, 128)
                                        Else
                                            ' Category 1 gets the strongest green, 5 a lighter
                                            ' one and 2 to 4 the palest. Any other category
                                            ' leaves the background unchanged.
                                            Select Case 품목구분
                                                Case 1 : lstItem.Cells(i행, i수량1열).BackColor = Color.FromArgb(41, 204, 0)
                                                Case 5 : lstItem.Cells(i행, i수량1열).BackColor = Color.FromArgb(133, 255, 102)
                                                Case 2, 3, 4 : lstItem.Cells(i행, i수량1열).BackColor = Color.FromArgb(214, 255, 204)
                                            End Select
                                        End If
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339762) : 변환값 = i재고
                                ' Converts i재고 to a box display using a per-row value from the
                                ' item as the first argument.
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339770) : 변환값 = MainUt.Ea2Box(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339782)), i재고, True, 0, 0, False)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339792) : 변환값 = util.TRG(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339806)) * i재고, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339818))
                                Case config.cfgFPHANG1 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339824) : 변환값 = util.TRG(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339832)) * i재고, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339844))
                                Case config.cfgFPHANG2 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339850) : 변환값 = util.TRG(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339858)) * i재고, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339870))
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339876) : 변환값 = util.TRG(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339890)) * i재고, config.xxPICGUM, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339904))
                            End Select
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339910)
                            변환값 = util.SUBS(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339922)), 721, 40).Trim
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339936), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339948), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339960), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339972), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339984), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2339996), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340008), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340020), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340032), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340044), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340056), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340068), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340080), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340092), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340104)
                            ' The key's position in a확장단가JW, offset by 12, chooses the slot
                            ' read by F출고JS변환값. For example, position 0 reads slot 12, and a
                            ' key not in the array gives -1 and reads slot 11.
                            Dim p As Integer = Array.IndexOf(config.a확장단가JW, f품목.spFIELD(i필드, 0))
                            변환값 = util.TRA(MainUt.F출고JS변환값(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340120))), p + 12), config.xxPICPR, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340134), -1, -1)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340140)
                            변환값 = util.SUBS(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340152))), 1, 6).Trim
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340166)
                            변환값 = util.SUBS(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340176))), 11, 10).Trim
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340190), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340206), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340222), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340234), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340248), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340260)
                            If config.svFJEGO = 0 Then
                                i재고 = o본사재고.F본사재고(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340276)))(1)
                            End If
                            Dim 입고 As Decimal = 0
                            ' The filter is set on the shared view and left in place, so it
                            ' holds the last item's filter after the loop.
                            dt입고계.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340288) & i품목
                            For j = 0 To dt입고계.DefaultView.Count - 1
                                입고 += dt입고계.DefaultView(j)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340310))
                            Next
                            Dim 출고 As Decimal = 0
                            dt출고계.DefaultView.RowFilter = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340324) & i품목
                            For j = 0 To dt출고계.DefaultView.Count - 1
                                출고 += dt출고계.DefaultView(j)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340346))
                            Next
                            Dim 지점재고 As Decimal = 0
                            If dt지점현재고.Rows.Count > 0 Then
                                Dim dv As DataView = dt지점현재고.DefaultView
                                ' Find lands on a row with this item in the sorted view. The
                                ' loop walks forward while the item matches, adding only rows
                                ' whose lot is in aLOT.
                                Dim p As Integer = dv.Find(i품목)
                                If p > -1 Then
                                    For j = p To dv.Count - 1
                                        If dv.Item(j)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340360)) <> i품목 Then Exit For
                                        If Array.IndexOf(aLOT, dv.Item(j)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340382))) > -1 Then
                                            지점재고 += util.NullToNum(dv.Item(j)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340396)))
                                        End If
                                    Next
                                End If
                                dv = Nothing
                            End If
                            ' Sellable equals branch stock plus stock plus incoming minus
                            ' outgoing. For example, 5 + 10 + 3 - 4 = 14. Warehouse stock
                            ' leaves out the in and out totals.
                            Dim 실판매가능 As Decimal = 지점재고 + i재고 + 입고 - 출고
                            Dim 창고재고 As Decimal = 지점재고 + i재고
                            ' Salmon marks rows whose sellable quantity is below the row's
                            ' threshold, but only when i수량1열 and both named columns exist.
                            If i수량1열 > -1 And f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340410), False, True) > -1 And f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340418), False, True) > -1 And 실판매가능 < dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340430)) Then
                                lstItem.Cells(i행, i수량1열).BackColor = Color.FromArgb(255, 153, 128)
                            End If
                            Select Case f품목.spFIELD(i필드, 0)
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340444) : 변환값 = 입고
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340460) : 변환값 = 출고
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340476) : 변환값 = 실판매가능
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340488) : 변환값 = 창고재고
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340502)    '로트수량
                                    Dim 포장단위 As Decimal = util.NullToNum(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340514)))
                                    ' acaf is decoded again from each row's packed text before
                                    ' isLOT is read, so its flags always describe the current
                                    ' row.
                                    acaf.Decoding(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340524))))
                                    If acaf.isLOT Then
                                        변환값 = o로트수량1.로트수량(i품목)
                                    ElseIf 포장단위 > 0 Then
                                        변환값 = 창고재고 / 포장단위
                                    Else
                                        변환값 = 창고재고
                                    End If
                                Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340538)
                                    Dim 포장단위 As Decimal = util.NullToNum(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340554)))
                                    acaf.Decoding(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340564))))
                                    If acaf.isLOT Then
                                        변환값 = o로트수량2.로트수량(i품목)
                                    ElseIf 포장단위 > 0 Then
                                        변환값 = i재고 / 포장단위
                                    Else
                                        변환값 = i재고
                                    End If
                            End Select
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340578)
                            변환값 = MainUt.F출고JS변환값(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340588))), 26)
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340602)
                            변환값 = util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340616)))
                            변환값 = util.SUBS(변환값, 881, 40).Trim
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340630)    '포인트미출고
                            acaf.Decoding(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340640))))
                            변환값 = acaf.is포인트.ToString
                        Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340654)    '샵연동
                            acaf.Decoding(util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340668))))
                            변환값 = acaf.is샵연동.ToString
                        Case Else
                            변환값 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340682)
                    End Select
                End If
                ' Slot 1 picks the output form: empty gives plain text, a marker value gives a
                ' photo cell, a numeric value gives a sortable number through f숫자소트변환, and
                ' anything else gives text.
                If util.EMPTY(f품목.spFIELD(i필드, 1)) Then
                    lstItem.Cells(k, i필드).CellType = util_Farpoint.TxtCell
                    lstItem.Cells(k, i필드).Text = util.NullToStr(변환값)
                ElseIf f품목.spFIELD(i필드, 1) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340694) Then
                    ' CallByName reads the named property late-bound from the row value before
                    ' PHOTO인식 fills the cell.
                    ItemUT.PHOTO인식(lstItem, k, i필드, util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340704))), CallByName(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340718)), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340732), CallType.Get))
                ElseIf util.drTYPE(변환값) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340744) Then
                    lstItem.Cells(k, i필드).Value = f품목.f숫자소트변환(util.NullToNum(변환값), f품목.spFIELD(i필드, 1), False)
                Else
                    lstItem.Cells(k, i필드).CellType = util_Farpoint.TxtCell
                    lstItem.Cells(k, i필드).Text = 변환값
                End If
            Next
            Dim i확장 As Integer
            ' Extended columns are copied raw from the row. Here pos is called with True as
            ' its first flag, unlike the lookups above.
            For i확장 = 0 To f품목.spEXTEND.GetUpperBound(0)
                Dim 확장 As String = f품목.spEXTEND(i확장, 0)
                lstItem.Cells(k, f품목.pos(확장, True, True)).Value = dt(확장)
            Next
            ' A matching status value greys out the whole row, on top of any cell colours set
            ' above.
            If util.NullToStr(dt(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340750))) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340762) Then '단종
                lstItem.Rows(i행).ForeColor = Color.Silver
            End If
            ' The row is set in the bold font 폰트128 only when abzu was loaded and has rows, the
            ' checkbox is on, a customer is chosen and the item has a non-blank entry in abzu.
            If abzu IsNot Nothing AndAlso abzu.Rows.Count > 0 AndAlso ck거래품목굵게표시.Checked AndAlso p거래처코드 > 0 Then
                Dim p As Integer = abzu.DefaultView.Find(i품목)
                If p > -1 AndAlso util.NullToStr(abzu.DefaultView.Item(p)(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340768))).Trim.Length > 0 Then
                    lstItem.Rows(i행).Font = 폰트128
                End If
            End If
            dt = Nothing
        Next

        ' Branch headers are renamed after the fill, each only when its column is laid out.
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340790), False, True) > -1 Then o매장재고.F지점재고헤더변경()
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340802), False, True) > -1 Then o매장재고.F지점박스재고헤더변경()
        If f품목.pos(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340818), False, True) > -1 Then o매장재고.F지점박스환산헤더변경()

        Me.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340834) & CStr(lstItem.RowCount) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340858) & util.StrIF(is메인메뉴, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340868), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340884))
        ' Sorting runs only when one setting is positive and another is 0. It is on columns 3,
        ' 4 and 5 ascending, with column 6 added for setting 2 and columns 6 and 7 for setting
        ' 3.
        If util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340896), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340920), "") > 0 And util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340926), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340948), "") = 0 Then
            ' Five slots are declared, so for other setting values slots 3 and 4 stay Nothing
            ' when passed to SortRows.
            Dim arrST(4) As FarPoint.Win.Spread.SortInfo
            arrST(0) = New FarPoint.Win.Spread.SortInfo(3, True, Comparer.Default)
            arrST(1) = New FarPoint.Win.Spread.SortInfo(4, True, Comparer.Default)
            arrST(2) = New FarPoint.Win.Spread.SortInfo(5, True, Comparer.Default)

            Select Case util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340954), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340978), "")
                Case 2 : arrST(3) = New FarPoint.Win.Spread.SortInfo(6, True, Comparer.Default)
                Case 3
                    arrST(3) = New FarPoint.Win.Spread.SortInfo(6, True, Comparer.Default)
                    arrST(4) = New FarPoint.Win.Spread.SortInfo(7, True, Comparer.Default)
            End Select
            lstItem.SortRows(0, lstItem.RowCount, arrST)
        End If
        ' The first cell is made active and selected only when n품목코드 is 0 and the grid has
        ' rows.
        If n품목코드 = 0 And lstItem.RowCount > 0 Then
            lstItem.SetActiveCell(0, 0)
            lstItem.AddSelection(0, 0, 1, 1)
        End If
        lstItem.RowHeader.Columns(0).Width = 40
        Cursor = Cursors.Arrow
        ' The 5-second test below uses abyq's elapsed time, not the abzz value taken at the
        ' start.
        abyq.Stop()
        Dim x측정 = abyq.Elapsed
        ' The prompt appears only after more than 5 seconds and while a setting is 0. Yes
        ' stores 1 in a setting and sets cfgFITEM_STAR to 1, No stores 1 in another setting,
        ' and Cancel changes nothing.
        If x측정.TotalSeconds > 5 AndAlso util.cfg숫자(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2340984), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341008), "") = 0 Then
            Select Case MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341014) & CStr(lstItem.RowCount) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341034) & util.ROUND(abyq.Elapsed.TotalSeconds, 0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341070), MsgBoxStyle.YesNoCancel, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341334))
                Case MsgBoxResult.Yes : util.cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341358), 1) : config.cfgFITEM_STAR = 1
                Case MsgBoxResult.No : util.cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2341382), 1)
            End Select
        End If
        ' Runs on every path that reaches the end, including fast loads where no prompt was
        ' shown.
        util.F서버시계교정(abzz, acaa)
    End Sub
End Class
