Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole item grid lstItem from dt_pub, one grid row per table row. Helper
    ''' objects and the inbound/outbound tables are built only when a column that needs them is
    ''' on the grid, and fpu품목.pos returning -1 means that column is absent. Each cell is then
    ''' filled according to the field table fpu품목.spFIELD. After the fill the method adjusts
    ''' branch headers, calls 선택항목_다시읽기, sorts if configured, sets the window title and places the
    ''' first selection.
    ''' </summary>
    Private Sub 품목그리드표시(Optional ByVal a As Boolean = False)
        ' All work, including the cursor change, happens only when this gate returns True;
        ' otherwise the grid, fields and title are left exactly as they were.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19756) Then
            ' The cursor is set back to Arrow only at the last statement of this block, so any
            ' path that leaves the block earlier keeps the wait cursor.
            Me.Cursor = Cursors.WaitCursor

            Dim i As Integer, j As Integer, k As Integer
            Dim col() As String

            ' Two parallel arrays: one Integer per dt_pub row, plus a String array that starts
            ' empty. The per-row price lookup below finds a row's value in the first with
            ' Array.IndexOf and reads the second at the same index, so both must stay aligned
            ' by position.
            Dim 가상거래처단가(dt_pub.Rows.Count - 1) As Integer
            Dim 가상거래처단가S(-1) As String
            ' Prices are gathered only for a positive p거래처코드 and when the matching column is
            ' on the grid; otherwise the Integer array keeps its default zeros.
            If p거래처코드 > 0 AndAlso fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679364), False, True) > -1 Then
                For i = 0 To dt_pub.Rows.Count - 1
                    가상거래처단가(i) = util.NullToNum(dt_pub.Rows(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679380)))
                Next
                ' Today's date, formatted by util.DTOC, the customer code and both arrays go
                ' to MAINUT3.최종매출단가, which is the only call here that can supply the String
                ' side of the pair.
                MAINUT3.최종매출단가(util.DTOC(Now), p거래처코드, 가상거래처단가, 가상거래처단가S)
            End If

            ' An empty s일자 is the default; only a checked ck재고일자적용 makes the stock helpers
            ' below receive the picked date from dt재고일자.
            Dim s일자 As String = ""
            If ck재고일자적용.Checked Then
                s일자 = util.DTOC(dt재고일자.Value)
            End If

            ' aspg and asph are form fields, so when their column is absent they keep whatever
            ' object an earlier call left in them; the LOT branches further down read them
            ' through 로트수량.
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679392), False, True) > -1 Then
                aspg = New ITEM_로트(Me)
            End If
            ' Same as aspg but built with the extra True argument; asph backs the second
            ' LOT-aware quantity column.
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679404), False, True) > -1 Then
                asph = New ITEM_로트(Me, True)
            End If

            Dim 매장재고 As C매장재고 = Nothing
            ' Any one of three branch-stock columns is enough to build 매장재고, and the later
            ' header updates and branch lookups assume it exists whenever their own column is
            ' present.
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679420), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679432), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679448), False, True) > -1 Then
                ' Each of these three pairs renames header row 0 of one column, but only if
                ' that column is on the grid, before 매장재고 is built.
                If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679464), False, True) > -1 Then
                    lstItem.ColumnHeader.Cells(0, fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679476), False, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679488)
                End If
                If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679500), False, True) > -1 Then
                    lstItem.ColumnHeader.Cells(0, fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679516), False, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679532)
                End If
                If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679548), False, True) > -1 Then
                    lstItem.ColumnHeader.Cells(0, fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679564), False, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679580)
                End If

                매장재고 = New C매장재고(dt_pub, Me.lstItem, fpu품목, s일자)
            End If

            ' 본사재고 is created under two rule sets chosen by config.svFJEGO: at 0 any of ten
            ' columns triggers it, including two whose names are built from the prefixes
            ' config.cfgFPHANG1 and cfgFPHANG2; at 1 or more only two columns do. A negative
            ' svFJEGO never builds it.
            Dim 본사재고 As C본사재고 = Nothing
            If config.svFJEGO = 0 AndAlso _
            (fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679596), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679604), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679616), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679628), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679636), False, True) > -1 Or _
            fpu품목.pos(config.cfgFPHANG1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679650), False, True) > -1 Or _
            fpu품목.pos(config.cfgFPHANG2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679658), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679666), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679680), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679690), False, True) > -1) Then
                본사재고 = New C본사재고(dt_pub, Me.lstItem, fpu품목, s일자)
            ElseIf config.svFJEGO >= 1 AndAlso (fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679704), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679716), False, True) > -1) Then
                본사재고 = New C본사재고(dt_pub, Me.lstItem, fpu품목, s일자)
            End If

            ' 박스재고 is built only when either of its two columns is present, and it is read
            ' only when config.cfgFJUNINP5 is 5.
            Dim 박스재고 As C박스재고 = Nothing
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679728), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679740), False, True) > -1 Then
                박스재고 = New C박스재고(dt_pub, Me.lstItem, fpu품목, s일자)
            End If

            ' a입고 starts as an empty array and collects positive entries of config.OUTARR. It
            ' is used twice: to build the number list for the dtS query and to decide which
            ' dtS rows count toward 입출고합계.
            Dim a입고 As Integer()

            a입고 = New Integer(-1) {}

            ' dtS stays an empty table unless its query runs, and the per-row movement totals
            ' test dtS.Rows.Count before using it.
            Dim dtS As DataTable = New DataTable

            ' Any of these six columns needs the movement tables aspa, aspb and dtS, so the
            ' database is opened only in this case.
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679752), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679768), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679784), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679796), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679812), False, True) > -1 Or _
            fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679826), False, True) > -1 Then
                ' sQRY삭제 becomes a fixed opening text, then every row's key followed by a
                ' separator, and the trim below removes exactly one trailing character. With
                ' keys 11, 12 and 13 it ends as the opening, the three keys with separators
                ' between them, and the closing text. With no rows it stays empty, and the
                ' queries below get nothing appended.
                Dim sQRY삭제 As String = ""
                If dt_pub.Rows.Count > 0 Then
                    sQRY삭제 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679838)
                    For i = 0 To dt_pub.Rows.Count - 1
                        sQRY삭제 = sQRY삭제 + (dt_pub.Rows(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679876)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679888))
                    Next
                    sQRY삭제 = util.drLEFT(sQRY삭제, sQRY삭제.Length - 1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679894)
                End If

                ' The same connection serves the dtS query, F지점현재고산출 and both aspa/aspb fills,
                ' and it is closed only after all of them have run.
                Dim dbCN As New OleDb.OleDbConnection(config.ConnStr)
                dbCN.Open()
                ' Indexes 1 through config.xxJIEA are read, so OUTARR(0) is never used, and
                ' zero or negative entries are skipped.
                For i = 1 To config.xxJIEA
                    If config.OUTARR(i) > 0 Then
                        util.AADD(a입고, config.OUTARR(i))
                    End If
                Next

                ' Each number is followed by a separator and drLEFT drops the last character.
                ' The length check below alone decides whether dtS is queried.
                Dim sOUTNO As String = ""
                For i = 0 To a입고.Length - 1
                    sOUTNO = sOUTNO & a입고(i) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679900)
                Next
                sOUTNO = util.drLEFT(sOUTNO, sOUTNO.Length - 1)

                Dim dtb As OleDb.OleDbDataAdapter
                If sOUTNO.Trim.Length > 0 Then
                    ' The statement text includes a two-part year from util.cYY of
                    ' config.x가상시계.Year, so the rows read depend on that clock's year as well
                    ' as on the sOUTNO list.
                    dtb = New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3679906) & util.cYY(config.x가상시계.Year) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680008) & sOUTNO & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680068), dbCN)
                    dtb.Fill(dtS)

                    ' A second C매장재고 is built over dtS itself, and its 지점현재고산출 call must run
                    ' here while dbCN is still open.
                    Dim 박스재고S As New C매장재고(dtS)
                    박스재고S.F지점현재고산출(dbCN, sOUTNO)
                    ' The sort is what lets dtS.DefaultView.Find(j) work later and keeps rows
                    ' with equal keys next to each other, which the forward walk in the totals
                    ' case relies on.
                    dtS.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680074)
                End If

                ' aspa and aspb are form fields replaced on every call. Both are limited by
                ' the same sQRY삭제 list and sorted, and the totals case narrows them per item
                ' with RowFilter.
                dtb = New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680096) & sQRY삭제, dbCN)

                aspa = New DataTable
                dtb.Fill(aspa)
                aspa.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680196)
                dtb = New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680216) & sQRY삭제, dbCN)
                aspb = New DataTable
                dtb.Fill(aspb)
                aspb.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680314)

                dbCN.Close()
            End If

            ' Setting RowCount to 0 first drops every old row with its colours and cell types,
            ' so a refill never keeps formatting from the previous list.
            Me.lstItem.RowCount = 0
            Me.lstItem.RowCount = dt_pub.Rows.Count

            Dim r As Integer

            Dim s항목 As String = ""

            Dim r재고 As Integer

            Dim 입고수량 As Decimal

            Dim 가상재고 As Decimal
            Dim 적정단가 As Integer, 적정마진 As Decimal

            ' 점번 is reused for unrelated lookups: an array index, a DataView row index and an
            ' offset into a확장단가JW. Each use sets it fresh.
            Dim 점번 As Integer

            Dim 나누기 As Decimal

            Dim obj As Object

            Dim s세무 As Integer, s품구 As Integer, s1 As String
            Dim 가상단가 As Decimal

            Dim I품절수 As Decimal
            Dim I입고량합계 As Decimal
            Dim 입고합계 As Decimal, 출고수량 As Decimal, 입출고합계 As Decimal
            Dim asurDV As DataView

            ' Grid row r matches dt_pub row r and asoj(r); r재고 is always equal to r here.
            For r = 0 To dt_pub.Rows.Count - 1
                r재고 = r
                With asoj(r)
                    입고수량 = CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680334)))
                    ' j is the item key used for the aspa/aspb filters, the dtS Find and the
                    ' lot quantities.
                    j = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680346)))
                    ' Fields start at index 3, so grid columns 0 to 2 are never written by
                    ' this loop. Columns of spFIELD are used as 0 for the display field, 1 for
                    ' the cell format and 3 for the source field name.
                    For i = 3 To fpu품목.spFIELD.GetUpperBound(0)
                        s항목 = fpu품목.spFIELD(i, 3) ' fieldname
                        ' When drAT returns 0 for the field name, the cell value is read
                        ' straight from the row under that name; every other field is computed
                        ' by the display-field switch below.
                        If util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680358), s항목) = 0 Then
                            obj = .Item(s항목)
                            Select Case s항목
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680366)
                                    ' A config number of 1 blanks this one field instead of
                                    ' showing its row value.
                                    If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680378), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680392)) = 1 Then obj = ""
                            End Select
                        Else
                            ' With a non-blank cfgFPHANG3, this field takes another row column
                            ' directly, and the GoTo skips the computed switch and goes
                            ' straight to writing the cell.
                            If config.cfgFPHANG3.Trim <> "" AndAlso fpu품목.spFIELD(i, 3) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680398) Then
                                obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680428))
                                GoTo obj설정_CONTINUE
                            End If
                            Select Case fpu품목.spFIELD(i, 0) ' disp_fld
                                ' Branches in this switch set obj and, in some cases, 입고수량 and
                                ' cell colours. The later write step uses whatever obj holds
                                ' after the switch.
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680440)
                                    점번 = Array.IndexOf(가상거래처단가, .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680456)))
                                    ' An item without a price in the customer list shows 0.
                                    If 점번 > -1 Then
                                        obj = 가상거래처단가S(점번)
                                    Else
                                        obj = 0
                                    End If
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680468)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680480))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680492)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680506))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680526)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680534))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680546)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680558))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680572)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680580))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680592)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680602))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680616)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680626))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680640)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680652))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680666)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680674))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680686)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680696))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680708)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680720))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680738)
                                    obj = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680750))
                                ' Values outside a세무처리's bounds fall back to entry 0; with
                                ' three entries, a stored 5 or -1 shows a세무처리(0).
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680764)
                                    s세무 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680772)))
                                    If s세무 >= 0 And s세무 <= config.a세무처리.Length - 1 Then
                                        obj = config.a세무처리(s세무)
                                    Else
                                        obj = config.a세무처리(0)
                                    End If
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680782)
                                    ' Box stock is shown only when config.cfgFJUNINP5 is 5;
                                    ' F박스재고 returns a set whose element 0 feeds this column
                                    ' and element 1 the next.
                                    If config.cfgFJUNINP5 = 5 Then
                                        obj = 박스재고.F박스재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680794)))(0)
                                    Else
                                        obj = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680806)
                                    End If
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680822)
                                    obj = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680834))), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680844))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680850)
                                    If config.cfgFJUNINP5 = 5 Then
                                        obj = 박스재고.F박스재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680862)))(1)
                                    Else
                                        obj = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680874)
                                    End If
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680890)
                                    ' F본사재고 returns several values per item: element 0 and 2
                                    ' are shown directly, and element 1 is the quantity copied
                                    ' into 입고수량 by the cases further down.
                                    obj = 본사재고.F본사재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680902)))(0)
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680914)
                                    obj = 본사재고.F본사재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680926)))(2)
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680938)
                                    ' The same branch lookup F지점재고값 serves two columns; the
                                    ' second passes True as its extra argument.
                                    obj = 매장재고.F지점재고값(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680950)))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680962)
                                    obj = 매장재고.F지점박스재고값(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680978)))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3680990)
                                    obj = 매장재고.F지점재고값(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681006)), True)
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681018), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681028)
                                    입고수량 = 본사재고.F본사재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681042)))(1)

                                    가상재고 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681054)))
                                    적정마진 = 0
                                    적정단가 = 0

                                    ' k holds the row's lookup value for dt본사재고 and aspl here.
                                    ' DefaultView.Find requires a Sort on those views, and k
                                    ' is reused as a loop counter later in the same row.
                                    k = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681064)))
                                    점번 = dt본사재고.DefaultView.Find(k)
                                    If 점번 > -1 Then
                                        적정마진 = util.NullToNum(dt본사재고.DefaultView(점번)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681082)))
                                    End If
                                    점번 = aspl.DefaultView.Find(k)
                                    If 점번 > -1 Then
                                        적정단가 = CInt(util.NullToNum(aspl.DefaultView(점번)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681096))))
                                    End If

                                    ' When both 가상재고 and 적정단가 are 0 the head-office quantity
                                    ' is shown as is. Otherwise it is recalculated: with 입고수량
                                    ' 10, 가상재고 12 and 적정마진 3 it becomes 10 + 3 × 12 = 46. With
                                    ' 가상재고 0, 적정단가 24 and 적정마진 5 it becomes 10 × 24 + 5 = 245.
                                    If 가상재고 = 0 And 적정단가 = 0 Then
                                        If fpu품목.spFIELD(i, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681106) Then
                                            obj = 입고수량
                                        Else
                                            obj = MainUt.Ea2Box(0, 입고수량, True, 0, 0, False)
                                        End If
                                    Else
                                        ' The recalculated 입고수량 is not reset before the next
                                        ' field of the same row, so fields handled later in
                                        ' that row see this value, and column order in spFIELD
                                        ' changes results.
                                        If 가상재고 > 0 Then
                                            입고수량 = 입고수량 + 적정마진 * 가상재고
                                        Else
                                            입고수량 = 입고수량 * 적정단가 + 적정마진
                                        End If
                                        If fpu품목.spFIELD(i, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681116) Then
                                            obj = 입고수량
                                        Else
                                            obj = MainUt.Ea2Box(가상재고 + 적정단가, 입고수량, True, 0, 0, False)
                                        End If
                                    End If
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681126), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681134), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681142), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681154), _
                                config.cfgFPHANG1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681168), config.cfgFPHANG2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681176), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681184), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681198), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681206), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681218)
                                    ' Only at svFJEGO 0 is 입고수량 replaced by the head-office
                                    ' value; otherwise it keeps the row value or whatever an
                                    ' earlier field in this row left.
                                    If config.svFJEGO = 0 Then
                                        입고수량 = 본사재고.F본사재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681230)))(1)
                                    End If
                                    Select Case fpu품목.spFIELD(i, 0)
                                        ' The row value minus 입고수량 is clamped at zero: 20 - 14
                                        ' gives 6, 10 - 14 gives 0. The second column
                                        ' multiplies by the row's price and formats it through
                                        ' util.TRG with config.xxPICGUM, so 6 × 1500 shows
                                        ' 9000 in that format.
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681242), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681250)
                                            가상단가 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681262)) - 입고수량
                                            가상단가 = IIf(가상단가 > 0, 가상단가, 0)
                                            If fpu품목.spFIELD(i, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681276) Then
                                                obj = 가상단가
                                            Else
                                                obj = util.TRG(가상단가 * .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681284)), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681296))
                                            End If
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681302)
                                            obj = util.TRG(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681314)) * .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681328)), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681340))
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681346)
                                            ' Category text uses the same out-of-range fallback
                                            ' to entry 0 as a세무처리.
                                            s품구 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681354)))
                                            s1 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681370)))
                                            If s품구 >= 0 And s품구 <= config.a품목구분.Length - 1 Then
                                                obj = config.a품목구분(s품구)
                                            Else
                                                obj = config.a품목구분(0)
                                            End If
                                            ' Colour order for column asor: nothing if asor is
                                            ' -1. Otherwise a custom two-colour value s1 wins,
                                            ' split into back and fore HTML colours and also
                                            ' applied to asos when present. Next comes the
                                            ' salmon shortage colour when 입고수량 is below the
                                            ' row's threshold and the named column is absent.
                                            ' Last comes a green shade by category: 1 darkest, 5
                                            ' middle, 2 to 4 lightest, any other none.
                                            If asor <= -1 Then
                                            ElseIf s1.Trim.Length > 0 AndAlso s1 <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681384) Then
                                                col = util.drSPLIT(s1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681422), 2, 1000)
                                                lstItem.Cells(r재고, asor).BackColor = ColorTranslator.FromHtml(col(0))
                                                lstItem.Cells(r재고, asor).ForeColor = ColorTranslator.FromHtml(col(1))
                                                If asos > -1 Then
                                                    lstItem.Cells(r재고, asos).BackColor = ColorTranslator.FromHtml(col(0))
                                                    lstItem.Cells(r재고, asos).ForeColor = ColorTranslator.FromHtml(col(1))
                                                End If
                                            ElseIf 입고수량 < .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681428)) And fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681442), False, True) = -1 Then
                                                lstItem.Cells(r재고, asor).BackColor = Color.FromArgb(255, 153, 128)
                                            Else
                                                Select Case s품구
                                                    Case 1
                                                        lstItem.Cells(r재고, asor).BackColor = Color.FromArgb(41, 204, 0)
                                                    Case 5
                                                        lstItem.Cells(r재고, asor).BackColor = Color.FromArgb(133, 255, 102)
                                                    Case 2 To 4
                                                        lstItem.Cells(r재고, asor).BackColor = Color.FromArgb(214, 255, 204)
                                                End Select
                                            End If
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681454)
                                            obj = 입고수량
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681462)
                                            ' Ea2Box converts 입고수량 using the row's value as its
                                            ' first argument.
                                            obj = MainUt.Ea2Box(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681474)), 입고수량, True, 0, 0, False)
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681484)
                                            obj = util.TRG(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681498)) * 입고수량, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681510))
                                        Case config.cfgFPHANG1 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681516)
                                            obj = util.TRG(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681524)) * 입고수량, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681536))
                                        Case config.cfgFPHANG2 + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681542)
                                            obj = util.TRG(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681550)) * 입고수량, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681562))
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681568)
                                            obj = util.TRG(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681582)) * 입고수량, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681596))
                                    End Select
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681602)
                                    ' util.SUBS takes 40 characters starting at position 721
                                    ' of the packed row text, then trims them.
                                    obj = util.SUBS(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681614)), 721, 40).Trim
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681628), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681640), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681652), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681664), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681676), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681688), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681700), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681712), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681724), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681736), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681748), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681760), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681772), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681784), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681796)
                                    점번 = Array.IndexOf(config.a확장단가JW, fpu품목.spFIELD(i, 0))
                                    ' The display field's position in config.a확장단가JW plus 12
                                    ' selects the slot passed to F출고JS변환값; the third entry,
                                    ' index 2, reads slot 14.
                                    obj = util.TRA(MainUt.F출고JS변환값(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681812))), 점번 + 12), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681826))
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681832)
                                    obj = util.SUBS(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681844))), 1, 6).Trim
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681858)
                                    obj = util.SUBS(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681868))), 11, 10).Trim
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681882), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681898), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681914), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681926), _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681940), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681952)
                                    ' Each of these six fields recomputes all totals from
                                    ' scratch, since nothing caches them between fields of the
                                    ' same row.
                                    If config.svFJEGO = 0 Then 입고수량 = 본사재고.F본사재고(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681968)))(1)
                                    입고합계 = 0
                                    ' RowFilter is replaced for each item and left set after
                                    ' the loop, so aspa's view shows only the last item's rows
                                    ' afterward.
                                    aspa.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3681980) & j
                                    For k = 0 To aspa.DefaultView.Count - 1
                                        입고합계 = 입고합계 + aspa.DefaultView(k)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682002))
                                    Next
                                    출고수량 = 0
                                    aspb.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682016) & j
                                    For k = 0 To aspb.DefaultView.Count - 1
                                        출고수량 = 출고수량 + aspb.DefaultView(k)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682038))
                                    Next
                                    입출고합계 = 0
                                    ' Find gives the first dtS row for j, and the walk moves
                                    ' forward until the key changes; only rows whose number is
                                    ' in a입고 add to 입출고합계.
                                    If dtS.Rows.Count > 0 Then
                                        asurDV = dtS.DefaultView
                                        점번 = asurDV.Find(j)
                                        If 점번 > -1 Then
                                            For k = 점번 To asurDV.Count - 1
                                                If Not (asurDV(k)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682052)) = j) Then
                                                    Exit For
                                                Else
                                                    If Array.IndexOf(a입고, asurDV(k)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682074))) > -1 Then
                                                        입출고합계 = 입출고합계 + util.NullToNum(asurDV(k)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682088)))
                                                    End If
                                                End If
                                            Next
                                        End If
                                        asurDV = Nothing
                                    End If
                                    ' With 입출고합계 5, 입고수량 20, 입고합계 8 and 출고수량 10: I품절수 = 5 + 20
                                    ' + 8 - 10 = 23 and I입고량합계 = 25.
                                    I품절수 = 입출고합계 + 입고수량 + 입고합계 - 출고수량
                                    I입고량합계 = 입출고합계 + 입고수량
                                    ' This colouring needs asor plus both named columns. Stock
                                    ' below outbound, 25 against 30, takes the configured HTML
                                    ' colour; otherwise I품절수 below the row threshold takes
                                    ' salmon.
                                    If asor > -1 And fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682102), False, True) > -1 And fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682110), False, True) > -1 Then
                                        If 입출고합계 + 입고수량 < 출고수량 Then
                                            lstItem.Cells(r재고, asor).BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682122))
                                        ElseIf I품절수 < .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682140)) Then
                                            lstItem.Cells(r재고, asor).BackColor = Color.FromArgb(255, 153, 128)
                                        End If
                                    End If
                                    Select Case fpu품목.spFIELD(i, 0)
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682154)
                                            obj = 입고합계
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682170)
                                            obj = 출고수량
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682186)
                                            obj = I품절수
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682198)
                                            obj = I입고량합계
                                        ' aspi holds the state of the last Decoding call, so
                                        ' it must decode this row's packed text before isLOT
                                        ' is read.
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682212)
                                            나누기 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682224)))
                                            aspi.Decoding(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682234))))
                                            ' LOT items show aspg's quantity for j. Others
                                            ' divide I입고량합계 by the row divisor when it is
                                            ' positive, so 25 with divisor 6 gives about 4.17,
                                            ' and zero or blank shows the total unchanged.
                                            If aspi.isLOT Then
                                                obj = aspg.로트수량(j)
                                            Else
                                                If 나누기 > 0 Then
                                                    obj = I입고량합계 / 나누기
                                                Else
                                                    obj = I입고량합계
                                                End If
                                            End If
                                        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682248)
                                            나누기 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682264)))
                                            aspi.Decoding(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682274))))
                                            ' Same rule as above, but with asph and the current
                                            ' 입고수량 instead of the combined total.
                                            If aspi.isLOT Then
                                                obj = asph.로트수량(j)
                                            ElseIf 나누기 > 0 Then
                                                obj = 입고수량 / 나누기
                                            Else
                                                obj = 입고수량
                                            End If
                                    End Select
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682288)
                                    ' Slot 26 of the packed text is converted by F출고JS변환값.
                                    obj = MainUt.F출고JS변환값(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682298))), 26)
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682312)
                                    obj = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682326)))
                                    ' 40 characters from position 881 of the row text,
                                    ' trimmed.
                                    obj = util.SUBS(obj, 881, 40).Trim
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682340)
                                    ' Decoding must run before each flag is read because aspi
                                    ' is shared across all rows and fields.
                                    aspi.Decoding(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682350))))
                                    obj = aspi.is포인트.ToString
                                Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682364)
                                    aspi.Decoding(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682378))))
                                    obj = aspi.is샵연동.ToString
                                Case Else
                                    ' Any display field not handled above shows a fixed text
                                    ' rather than a row value.
                                    obj = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682392)
                            End Select
                        End If
obj설정_CONTINUE:
                        ' Empty format means plain text; a marker format hands the cell to
                        ' ItemUT.PHOTO인식 with a property read late-bound through CallByName.
                        ' Numeric values are stored as sortable values through f숫자소트변환 without
                        ' changing the cell type; anything else is written as text.
                        If util.EMPTY(fpu품목.spFIELD(i, 1)) Then
                            lstItem.Cells(r재고, i).CellType = util_Farpoint.TxtCell
                            lstItem.Cells(r재고, i).Text = util.NullToStr(obj)
                        ElseIf fpu품목.spFIELD(i, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682404) Then
                            ItemUT.PHOTO인식(Me.lstItem, r재고, i, util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682414))), CStr(CallByName(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682428)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682442), CallType.Get)))
                        ElseIf util.drTYPE(obj) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682454) Then
                            lstItem.Cells(r재고, i).Value = fpu품목.f숫자소트변환(util.NullToNum(obj), fpu품목.spFIELD(i, 1))
                        Else
                            lstItem.Cells(r재고, i).CellType = util_Farpoint.TxtCell
                            lstItem.Cells(r재고, i).Text = CStr(obj)
                        End If
                    Next
                    ' Extended columns copy raw row values. Here pos is called with True as
                    ' its second argument, unlike the lookups elsewhere in this method.
                    For i = 0 To fpu품목.spEXTEND.GetUpperBound(0)
                        s항목 = fpu품목.spEXTEND(i, 0)
                        lstItem.Cells(r재고, fpu품목.pos(s항목, True, True)).Value = .Item(s항목)
                    Next
                    ' Rows whose flag field equals the fixed value get silver text on the
                    ' whole row, on top of any cell colours set above.
                    If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682460))) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682472) Then
                        lstItem.Rows(r).ForeColor = Color.Silver
                    End If
                End With
            Next

            ' Branch header updates run after all rows are filled, and each needs 매장재고, which
            ' one of the three columns at the top must have caused to be built.
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682478), False, True) > -1 Then
                매장재고.F지점재고헤더변경()
            End If
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682490), False, True) > -1 Then
                매장재고.F지점박스재고헤더변경()
            End If
            If fpu품목.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682506), False, True) > -1 Then
                매장재고.F지점박스환산헤더변경()
            End If

            ' 선택항목_다시읽기 runs after every cell is written and before any sort.
            Me.선택항목_다시읽기()

            ' The sort uses three ascending keys on columns 3, 4 and 5. A config value of 2
            ' adds column 6, and 3 adds columns 6 and 7; any other value sorts on the first
            ' three columns only.
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682522), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682546)) > 0 Then
                Dim asort(4) As FarPoint.Win.Spread.SortInfo
                asort(0) = New FarPoint.Win.Spread.SortInfo(3, True, System.Collections.Comparer.Default)
                asort(1) = New FarPoint.Win.Spread.SortInfo(4, True, System.Collections.Comparer.Default)
                asort(2) = New FarPoint.Win.Spread.SortInfo(5, True, System.Collections.Comparer.Default)
                Dim col정렬수 As Decimal = util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682576))
                If col정렬수 = 2 Then
                    ReDim Preserve asort(3)
                    asort(3) = New FarPoint.Win.Spread.SortInfo(6, True, System.Collections.Comparer.Default)
                ElseIf col정렬수 = 3 Then
                    asort(3) = New FarPoint.Win.Spread.SortInfo(6, True, System.Collections.Comparer.Default)
                    asort(4) = New FarPoint.Win.Spread.SortInfo(7, True, System.Collections.Comparer.Default)
                Else
                    ReDim Preserve asort(2)
                End If
                Me.lstItem.SortRows(0, Me.lstItem.RowCount, asort)
            End If

            ' The title combines fixed text, the dt_pub row count and one of two suffixes
            ' chosen by is메인메뉴.
            Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682582) & dt_pub.Rows.Count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682614) & util.StrIF(is메인메뉴, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682624), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3682640))

            ' The first cell is selected only when Now품목코드 is 0 and there are rows; otherwise
            ' the current selection is not touched here.
            If Now품목코드 = 0 And Me.lstItem.RowCount > 0 Then
                Me.lstItem.SetActiveCell(0, 0)
                Me.lstItem.AddSelection(0, 0, 1, 1)
            End If
            ' The row header width is reset to 40 on every fill.
            Me.lstItem.RowHeader.Columns(0).Width = 40
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
End Class
