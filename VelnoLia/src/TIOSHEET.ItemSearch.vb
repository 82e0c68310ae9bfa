Imports System.IO.StringWriter
Imports System.Net.Mail

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient


Imports VB = Microsoft.VisualBasic
Imports System.Management '메인보드 시리얼 읽기 - 임시서버 키 인식
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Diagnostics.FileVersionInfo
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports FarPoint.CalcEngine

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
#Region "아이템찾기,장바구니,단축키,셋트처리"

    ''' <summary>
    ''' Runs when the item button is clicked on the sheet grid, either routing the click to a
    ''' return-count, label or per-item receipt routine by active column, or looking up an item for
    ''' the active row. The lookup resolves an order pattern, optionally through the supplier found
    ''' in earlier slips, and gets the item from ITEMEDIT or from a pending is단축입력Array. It then
    ''' takes one of three paths: a barcode-pattern fill that writes the row and returns, a
    ''' multi-item fill that adds one priced row per config.selITEM entry, or the single-item fill
    ''' that prices the row through PriceConv, computes amount and VAT and moves to the next
    ''' editable cell. One OleDbConnection, ConnTemp, is opened before the lookup and shared by
    ''' every read, and each Exit Sub after it closes that connection and restores the arrow cursor.
    ''' Form state written here, such as mUpdate, bt품목_OK, 셋트포장처리중, is단축입력Array and is다음행이동, is read
    ''' by other handlers.
    ''' </summary>
    Private Sub bt품목_Click(sender As Object, e As EventArgs) Handles bt품목.Click
        ' Set to True only when the item's pack quantity replaces NEA; it then stops the
        ' default-quantity setting from overwriting the quantity cell when the cursor is placed.
        Dim 입수반영 As Boolean
        ' Stays 0 unless the supplier lookup for sales kinds finds a positive code; a positive
        ' value then replaces the customer passed to ITEMEDIT.
        Dim 매입처코드 As Integer
        Dim dVatG As Decimal
        ' Filled only in the multi-item path under one database and setting combination; otherwise
        ' it stays Nothing when handed to PriceConv.
        Dim RS최근단가 As DataTable
        ' When this check returns True the click does nothing at all, so no cell is restored and
        ' no lookup runs.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18100) Then
        Else
            ' For work kinds 7 and 8 two columns are reserved for return-count entry; the Select
            ' below picks the routine by column and ends the handler, and if neither case matches,
            ' nothing else runs for this click.
            If (InWorkKind = 7 Or InWorkKind = 8) And (fpS.ActiveColumnIndex = pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376344)) Or fpS.ActiveColumnIndex = pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376352))) Then
                Select Case fpS.ActiveColumnIndex
                    Case pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376360))
                        Call 반품건수재입력()
                        Exit Sub
                    Case pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376368))
                        Call 반품건수재입력처리()
                        Exit Sub
                End Select
            Else
                ' Runs for every other kind or column before the column checks, so it also runs
                ' when the click is routed to the label or per-item receipt routine.
                F셀내용복구()
                ' Two further columns send the click to their own routines and end the handler
                ' without any item lookup.
                If fpS.ActiveColumnIndex = pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376376)) Then
                    Call 라벨발행사용()
                    Exit Sub
                Else
                    If fpS.ActiveColumnIndex = pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376384)) Then
                        Call 품목별입고()
                        Exit Sub
                    End If
                End If
                ' Every return path below sets the cursor back to Arrow.
                Cursor = Cursors.WaitCursor
                Dim nR As Integer, nItem As Integer, nJi As Integer, nCust As Integer
                Dim NEA As Decimal, NPR As Decimal, NBU As Decimal
                Dim nBox As Integer
                Dim 규격 As String
                Dim SCR_ITM As String, SCR_HONG As String
                ' The active row's current values are read first and serve as defaults: quantity,
                ' price and amount are parsed from cell text by drVAL, and 규격 later seeds mHONG
                ' before PriceConv.
                nR = fpS.ActiveRow.Index
                nBox = CInt(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376398))).Value)
                nItem = CInt(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376410))).Value)
                NEA = drVAL(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376422))).Text)
                NPR = drVAL(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376430))).Text)
                NBU = drVAL(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376438))).Text)
                nCust = CInt(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376446))).Value)
                nJi = CInt(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376458))).Value)
                규격 = fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376468))).Text
                ' Once bt품목_OK is True the row text is ignored and the lookup starts with empty
                ' search text; otherwise the trimmed text typed into the row is stored through cfg
                ' and passed to F입력화면초기화 before the lookup.
                If bt품목_OK Then
                    SCR_ITM = ""
                    SCR_HONG = ""
                Else
                    SCR_ITM = fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376480))).Text.TrimEnd
                    SCR_HONG = fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376488))).Text.TrimEnd
                    Call cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376496), SCR_ITM)
                    F입력화면초기화(0, SCR_ITM)
                End If
                ' Focus leaves the grid so it is not the focused control while dialogs and queries
                ' run.
                ToolStrip1.Focus()
                ' This connection serves every ItemReadFast call, adapter and reader below; each
                ' exit path closes it explicitly.
                Dim ConnTemp As New OleDbConnection(config.ConnStr)
                ConnTemp.Open()
                Dim 주문패턴 As String, arr() As String, 바코드자료 As String
                Dim nCust2 As Integer, RS매입처 As DataTable, 주문매입거래처 As String, DA매입처 As OleDbDataAdapter
                Dim ITEM As String, 입수 As String, arr바코드() As Object
                ' The lookup customer defaults to the current customer; the later branch may
                ' switch it to mJi or to a supplier code.
                nCust2 = mCust
                입수 = ""
                ITEM = ""
                주문매입거래처 = ""
                주문패턴 = ""
                바코드자료 = ""
                ' Order patterns are resolved only when this setting is 1; otherwise 주문패턴 stays
                ' empty for the barcode checks further down.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376520), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376544), "") = 1 Then
                    주문패턴 = F주문패턴환경복수처리(SCR_ITM)
                    ' Inbound kinds replace the default pattern with the supplier-specific one
                    ' when a customer is set; sales kinds first have to find the supplier from
                    ' earlier slips.
                    If is입고계정(InWorkKind) Then
                        If nCust2 > 0 Then
                            주문패턴 = F주문매입처패턴(nCust2, SCR_ITM)
                        End If
                    Else
                        If is매출계정(InWorkKind) Then
                            ' The search text has its single quotes doubled before it is put into
                            ' the SQL text, and UNION_ALL_전표 builds the final query from the
                            ' server clock year and svSTARTYEAR.
                            RS매입처 = New DataTable
                            바코드자료 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376550) & SCR_ITM.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376730)
                            바코드자료 = UNION_ALL_전표(x서버시계.Year, svSTARTYEAR, 바코드자료)
                            DA매입처 = New OleDbDataAdapter(바코드자료, ConnTemp)
                            DA매입처.Fill(RS매입처)
                            ' Only the first returned row counts: its text later replaces 규격 in
                            ' the barcode path, and its code picks the supplier pattern. For
                            ' example, a row with code 42 calls F주문매입처패턴(42, SCR_ITM).
                            If RS매입처.Rows.Count > 0 Then
                                주문매입거래처 = NullToStr(RS매입처.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376736))).Trim
                                매입처코드 = CInt(NullToNum(RS매입처.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376748))))
                                If 매입처코드 > 0 Then
                                    주문패턴 = F주문매입처패턴(매입처코드, SCR_ITM)
                                End If
                            End If
                        End If
                    End If
                    ' If the supplier pattern comes back empty, the default multi-pattern result
                    ' is used again, so a pattern is always attempted when the setting is 1.
                    If 주문패턴.Length = 0 Then 주문패턴 = F주문패턴환경복수처리(SCR_ITM)
                End If
                ' A pending is단축입력Array takes the place of the ITEMEDIT dialog; it is cleared
                ' right after use, so it is consumed by one click only.
                If is단축입력Array.Length > 0 Then
                    arr = is단축입력Array
                Else
                    ' For these kinds and settings, ITEMEDIT is given the warehouse-side value mJi
                    ' instead of the customer.
                    If InWorkKind = 22 Or InWorkKind = 23 Or (InWorkKind = 19 And config.cfgFJUNINP10 = 2) Or (InWorkKind = 26 And config.svFJIJAN = 2) Then
                        nCust2 = mJi
                    Else
                        nCust2 = mCust
                    End If

                    ' A supplier found from earlier slips overrides both choices above.
                    If 매입처코드 > 0 Then
                        nCust2 = 매입처코드
                    End If

                    ' From the returned array, element 0 is the item number, element 1 is stored
                    ' through cfg when cfgFJUNINP3 is 2, element 3 is the item text used for
                    ' barcode matching, and element 4 is the pack quantity.
                    arr = ITEMEDIT(nItem, SCR_ITM, SCR_HONG, True, bt품목_OK, False, False, nCust2, 주문패턴)
                End If
                nItem = CInt(arr(0))
                ITEM = arr(3)
                입수 = arr(4)
                ' Cleared on every path so the next click does not reuse a shortcut result.
                is단축입력Array = New String() {}
                Dim isLot As Boolean = False
                Dim itc4 As New ITEM_CODE4
                ' For cfgFWORK 14 the item's code field is decoded into itc4; isLot is set True
                ' here when itc4.isLOT is False, and for lot items the barcode path may set it
                ' later. A True isLot skips the first cursor-placement branch near the end.
                If config.cfgFWORK = 14 AndAlso nItem > 0 Then

                    itc4.Decoding(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376760), nItem))
                    If Not itc4.isLOT Then
                        isLot = True
                    End If
                End If
                Dim i As Integer
                Dim n과세구분 As Integer, nVAT As Integer
                ' The barcode path needs this setting at 1 and non-empty item text, and starts by
                ' refusing a duplicate: any other row that already holds the same text stops the
                ' handler with an error showing that row's zero-based index, for example 3 when
                ' the fourth row matches.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376774), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376798), "") = 1 AndAlso ITEM.Length > 0 Then
                    For i = 0 To fpS.RowCount - 1
                        If i <> nR Then
                            If ITEM = fpS.Cells(i, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376804))).Text Then
                                MsgBox(ITEM, MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376822) & i)
                                ConnTemp.Close()
                                Cursor = Cursors.Arrow
                                Exit Sub
                            End If
                        End If
                    Next i
                    ' From F주문바코드's result, element 1 is the quantity, 2 the spec text, 3 the
                    ' price, 4 the amount and 5 the lot text; the spec is replaced by the supplier
                    ' text when one was found.
                    arr바코드 = F주문바코드(ITEM, 주문패턴)
                    NEA = arr바코드(1)
                    규격 = arr바코드(2)
                    If 주문매입거래처.Length > 0 Then 규격 = 주문매입거래처
                    ' Under cfgFWORK 14 with this token in the pattern, only lot items get the lot
                    ' text written and isLot set; non-lot items leave that column untouched.
                    ' Otherwise the matched item text is written to the row.
                    If (config.cfgFWORK = 14 And drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376856), 주문패턴, False) > 0) Then
                        If itc4.isLOT Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376862))).Text = arr바코드(5)
                            isLot = True
                        End If
                    Else
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376880))).Text = ITEM
                    End If

                    ' Price and amount are chosen by which tokens the pattern holds: with all
                    ' three, both come from the barcode; with the pair, the price comes from the
                    ' barcode and the amount is quantity times price; otherwise the values read
                    ' from the row are kept.
                    If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376898), 주문패턴, False) > 0 AndAlso drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376904), 주문패턴, False) > 0 AndAlso drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376910), 주문패턴, False) > 0 Then
                        NPR = arr바코드(3)
                        NBU = arr바코드(4)
                    ElseIf drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376916), 주문패턴, False) > 0 AndAlso drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376922), 주문패턴, False) > 0 Then
                        NPR = arr바코드(3)
                        NBU = NEA * NPR
                    Else
                        ' With amount and quantity tokens and a non-zero quantity, the price is
                        ' the amount divided by the quantity, rounded to the decimals from F소수자릿수.
                        ' For example, amount 1000 and quantity 4 give price 250; the zero check
                        ' avoids a division by zero.
                        If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376928), 주문패턴, False) > 0 AndAlso drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376934), 주문패턴, False) > 0 AndAlso NEA <> 0 Then
                            NBU = arr바코드(4)
                            NPR = ROUND(NBU / NEA, F소수자릿수(config.xxPICPR))
                        Else
                            ' This token pair cannot be resolved into a price, so the handler
                            ' reports an error and stops without writing the row.
                            If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376940), 주문패턴, False) > 0 AndAlso drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376946), 주문패턴, False) > 0 Then
                                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376952), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3376994))
                                Cursor = Cursors.Arrow
                                ConnTemp.Close()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Only patterns holding one of these tokens finish the row here; otherwise
                    ' execution falls through to the normal path, carrying NEA, NPR, NBU and 규격 as
                    ' set above.
                    If drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377014), 주문패턴, False) > 0 OrElse drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377020), 주문패턴, False) > 0 Then
                        n과세구분 = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377026), nItem))
                        nVAT = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377046), nItem))
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377056))).Text = n과세구분
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377068))).Value = nVAT
                        ' VAT is 0 for item VAT types 1 and 3 or when guraeVAT is 1; otherwise it
                        ' is NBU times svFBUGA passed through drINT. For example, a rate of 0.1 on
                        ' 12345 gives 1234.5, which drINT makes 1234.
                        If nVAT = 1 Or nVAT = 3 Or guraeVAT = 1 Then
                            dVatG = 0
                        Else
                            dVatG = drINT(NBU * svFBUGA)
                        End If
                        ' Raw values go into value cells, and formatted copies are written as text
                        ' through TRA with the matching picture format, leading spaces trimmed.
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377082))).Value = NEA
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377090))).Value = NPR
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377104))).Text = 규격
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377116))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377124), nItem)
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377136))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377144), nItem)
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377154))).Text = TRA(NEA, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377162), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377168))).Text = TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377176), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377182))).Text = TRA(NBU, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377190), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377196))).Text = TRA(dVatG, xxPICVAT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377206), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377212))).Text = 규격
                        ' Of the two numeric columns tested, the first positive one decides which
                        ' of three fixed texts goes into the label cell, and the third text is
                        ' used when neither is positive.
                        If fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377220))).Value > 0 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377238))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377250)
                        ElseIf fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377266))).Value > 0 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377278))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377290)
                        Else
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377302))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377314)
                        End If
                        ' The row is stamped with work kind, customer, slip number and item
                        ' number; the employee is filled only when empty and mSa is set, and mJi
                        ' only when is입출고창고용거래 is False.
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377324))).Value = InWorkKind
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377336))).Value = mCust
                        If fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377348))).Value = 0 AndAlso mSa > 0 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377356))).Value = mSa
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377364))).Text = lb사원.Text
                        End If
                        If is입출고창고용거래() = False Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377372))).Value = mJi
                        End If
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377382))).Value = mJunNo
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377392))).Value = nItem
                        ' mUpdate is set True whenever a row is filled by this handler; after
                        ' display, the cursor moves to an empty row and the totals are recomputed
                        ' once the connection is closed.
                        mUpdate = True
                        Call GF_DISP(nR, True, True)
                        GoEmptyRow(-1)
                        ConnTemp.Close()
                        Call SCR_SUM전체재계산()
                        Call SumDisp(False)
                        Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                End If
                ' Set on every path that gets here, so a following click takes the branch near the
                ' top that ignores the row text.
                bt품목_OK = True
                셋트포장처리중 = False
                ' An item number below 1 means nothing was chosen: the cursor only moves to the
                ' next row, and nothing in the current row is changed.
                If nItem < 1 Then
                    ConnTemp.Close()
                    GoNextRow(True, False)
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
                If config.cfgFJUNINP3 = 2 Then
                    cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377404), arr(1))
                End If
                ' The stock box appears only when no multi-selection is pending, cfgFJUNINP11 is
                ' 2, 4 or 5, and the work kind is in the listed set.
                Dim 셋트여부 As Boolean = (config.selITEM.Length = 0 And (config.cfgFJUNINP11 = 2 Or config.cfgFJUNINP11 = 4 Or config.cfgFJUNINP11 = 5))
                If 셋트여부 And ASCAN({1, 3, 17, 18, 19, 22, 26, 27}, InWorkKind) > -1 Then
                    Dim sMsg As String
                    Dim 재고모델 As C매장재고
                    Dim nAll재고 As Decimal, n매장재고 As Decimal
                    ' Kinds 1, 3 and 17 take total stock from C본사재고 and store stock from an item
                    ' field; other kinds read both from a C매장재고 built for the current customer, at
                    ' indexes 1 and 2.
                    If InWorkKind = 1 Or InWorkKind = 3 Or InWorkKind = 17 Then
                        nAll재고 = C본사재고.F본사재고(False, nItem)(1)
                        n매장재고 = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377422), nItem)
                    Else
                        재고모델 = New C매장재고(ConnTemp, nItem, {mCust})
                        nAll재고 = 재고모델.cReturn(1)
                        n매장재고 = 재고모델.cReturn(2)
                    End If
                    sMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377436) + ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377458), nItem) + Chr(13) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377470) + ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377492), nItem) + Chr(13) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377502) + TRA(nAll재고, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377520), -1) + Chr(13) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377526) + TRA(n매장재고, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377540), -1)
                    ' For paid VIP with setting 4, slips for this item in the slip year and the
                    ' next year are scanned, and those that sort after the current slip are listed
                    ' and their quantities summed into nAS.
                    If VIP유료(False) And config.cfgFJUNINP11 = 4 Then
                        sMsg = sMsg + (ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377546) + ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377572), nItem) + Chr(13) + Chr(13))
                        Dim Result1 As String = ""
                        Dim nAS As Decimal = 0
                        CCM = ConnTemp.CreateCommand

                        ' Yearly tables are checked first, and a missing table skips that year, so
                        ' the next-year probe cannot fail on an absent table.
                        For i = nYY4(mDate) To nYY4(mDate) + 1
                            Dim YY4 As String = cYY4(i)
                            If BeTable전체배열(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377584) & YY4) = False Then Continue For
                            ' The item field has its single quotes doubled before it is appended
                            ' to the SQL text.
                            CCM.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377592) & YY4 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377628) & mDate & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377660) & CStr(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377740), nItem)).Replace("'", "''")
                            CRD = CCM.ExecuteReader
                            Do While CRD.Read
                                ' The test compares strings made from year text followed by
                                ' drSTR(number, 3); with both keys built the same way, a later
                                ' slip number in the same year, or any slip in the following year,
                                ' counts.
                                If YEAR4(CStr(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.enOkNhWuVuCNOPbMVj_eaFkVdCf4Placeholder(3377752)))) & drSTR(CDec(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377766))), 3) > YEAR4(mDate) & drSTR(mJunNo, 3) Then
                                    nAS = nAS + CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377776))
                                    Result1 = Result1 + (CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377784)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377798) + KSTR2(CInt(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377804))), 0) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377816) + TRA(CDec(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377822))), xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377830), -1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377836) + TRA(CDec(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377842))), xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377856), -1) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377862) + GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377868), CInt(CRD(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377880)))) + Chr(13))
                                End If
                            Loop
                            ' The reader is closed before the next year's command, because CCM and
                            ' CRD are reused across iterations.
                            CRD.Close()
                        Next i
                        If LEN(Result1) > 0 Then
                            sMsg = sMsg & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377892) & TRA(nAS, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377906), -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377912) & Result1
                        End If
                    End If
                    ' Zero or negative total stock shows the box as critical with an extra warning
                    ' text; otherwise the same details are shown as information.
                    If nAll재고 <= 0 Then
                        Call MsgBox(sMsg & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377918), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377936))
                    Else
                        Call MsgBox(sMsg, MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377948))
                    End If
                End If

                ' Multi-item path: config.selITEM holds item codes, and config.selITEMea holds
                ' their quantities at the same indexes. Each entry gets its own row, priced
                ' through PriceConv.
                If config.selITEM.Length > 0 Then

                    ' The last-price table is fetched once for all selected items and is only
                    ' passed on to PriceConv; the helper form is disposed right after.
                    If config.XDB = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377960) AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377974), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3377998), "") = 8 AndAlso config.cfgFJUNLASTIB <= 1 Then
                        Dim LastPrice = New frm최근거래가격표
                        RS최근단가 = LastPrice.F복수품목용_일반_사원최종거래단가(ConnTemp, config.selITEM, InWorkKind, mDate, mCust, mJi)
                        LastPrice.Dispose()
                    End If
                    ' Rows are added up front so EmptyRow finds a free row for each selected item.
                    Row증가(config.selITEM.Length, True)
                    Dim SCR_GORAE As String
                    For i = 0 To config.selITEM.Length - 1
                        mUpdate = True
                        nItem = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378004), config.selITEM(i)))
                        NEA = config.selITEMea(i)
                        ' Price, amount, VAT and reference text are reset for each item so that
                        ' nothing from the previous item leaks into this row.
                        SCR_GORAE = ""
                        NPR = 0
                        NBU = 0
                        dVatG = 0
                        nR = EmptyRow()
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378016))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378024), nItem, True)
                        If config.cfgFWORK = 38 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378036))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378044), nItem) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378058) + ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378064), nItem)
                        Else
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378074))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378082), nItem)
                        End If


                        Dim n규격Index As Integer = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378092), nItem))
                        ' The row first shows the quantity with zero price and amount; these cells
                        ' are rewritten after PriceConv.
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378108))).Text = TRA(NEA, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378116), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378122))).Text = SCR_GORAE
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378132))).Text = TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378140), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378146))).Text = TRG(NBU, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378154)).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378160))).Text = TRG(dVatG, xxPICVAT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378170)).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378176))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378184)
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378190))).Text = ""
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378208))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378220)
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378230))).Text = mJunNo
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378240))).Value = 0
                        ' For kind 15 the kind cell becomes xKIND.본조 when the spec index is 1 and
                        ' 본부 otherwise; kinds 16 and 20 keep the kind for index 1 and use 협부
                        ' otherwise.
                        If InWorkKind = 15 Then
                            If n규격Index = 1 Then
                                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378256))).Value = xKIND.본조
                            Else
                                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378268))).Value = xKIND.본부
                            End If
                        ElseIf InWorkKind = 16 Or InWorkKind = 20 Then
                            If n규격Index = 1 Then
                                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378280))).Value = InWorkKind
                            Else
                                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378292))).Value = xKIND.협부
                            End If
                        Else
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378304))).Value = InWorkKind
                        End If
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378316))).Value = mCust
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378328))).Value = NEA
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378336))).Value = NPR
                        If fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378350))).Value = 0 AndAlso mSa > 0 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378358))).Value = mSa
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378366))).Text = lb사원.Text
                        End If
                        ' The employee commission is applied only when is사원수수료 is on and an
                        ' employee is set.
                        If is사원수수료 AndAlso mSa > 0 Then
                            Call OilUtil.F사원수수료(ConnTemp, nR, mSa, nItem, NEA)
                        End If
                        If is입출고창고용거래() = False Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378374))).Value = mJi
                        End If
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378384))).Value = nItem
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378396))).Value = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378408), nItem)

                        Call OilUtil.F단위컬럼레코드(nR)
                        ' mHONG is cleared so that a value left by a previous item is not written
                        ' to this row; it is written only if PriceConv sets it.
                        mHONG = Nothing
                        Call PriceConv(ConnTemp, nR, mDate, InWorkKind, nItem, mCust, NEA, NPR, dVatG, mJi, mSa, mHONG, True, False, False, RS최근단가)
                        ' The price is formatted with TRA and parsed back, which rounds it to the
                        ' price picture before the amount is computed. For example, quantity 3 at
                        ' 1250 gives amount 3750.
                        NPR = drVAL(TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378428), -1))

                        NBU = NEA * NPR
                        n과세구분 = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378434), nItem))
                        nVAT = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378454), nItem))
                        ' VAT is 0 for locked kinds, VAT types 1 and 3, or guraeVAT 1; cfgFJUN_GUM
                        ' 4 or 5, or guraeVAT of 2 or more, use make금액부가세; otherwise the rate is
                        ' applied with the rounding settings below.
                        If ASCAN(a부가세Lock전표, InWorkKind) > -1 Or nVAT = 1 Or nVAT = 3 Or guraeVAT = 1 Then
                            dVatG = 0
                        Else
                            If config.cfgFJUN_GUM = 4 Or config.cfgFJUN_GUM = 5 Or guraeVAT >= 2 Then
                                make금액부가세(InWorkKind, nItem, NEA, NPR, NBU, dVatG, guraeVAT, nVAT, False, False, True, 0, False)
                            Else
                                Dim BUGAPY As Decimal
                                ' Kind 19 with this setting uses the customer's own rate from
                                ' GuraeRead; every other case uses svFBUGA.
                                If InWorkKind = 19 AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378464), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378488), "") = 1 Then
                                    BUGAPY = GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378494), mCust)
                                Else
                                    BUGAPY = svFBUGA
                                End If
                                ' svGUMSOSU of 1 or more keeps two decimals; otherwise svFBANOL
                                ' picks rounding, rounding up or truncation. For example, 375.4
                                ' becomes 375, 376 or 375.
                                If svGUMSOSU >= 1 Then
                                    dVatG = ROUND(NBU * BUGAPY, 2)
                                Else
                                    If svFBANOL <= 1 Then
                                        dVatG = ROUND(NBU * BUGAPY, 0)
                                    ElseIf svFBANOL = 3 Then  '올림
                                        dVatG = 소수올림(NBU * BUGAPY)
                                    Else '절삭
                                        dVatG = drINT(NBU * BUGAPY)
                                    End If
                                End If
                            End If
                        End If
                        ' The computed values are written again, both as formatted text and as raw
                        ' values, replacing the provisional zero cells.
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378512))).Text = TRA(NEA, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378520), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378526))).Text = SCR_GORAE
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378536))).Text = TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378544), -1).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378550))).Text = TRG(NBU, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378558)).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378564))).Text = TRG(dVatG, xxPICVAT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378574)).TrimStart
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378580))).Value = NEA
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378588))).Text = SCR_GORAE
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378598))).Value = NPR
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378612))).Value = NBU
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378622))).Value = dVatG
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378632))).Value = nVAT
                        If mHONG IsNot Nothing Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378646))).Text = mHONG
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378654))).Text = mHONG
                        End If
                        ' Each finished row is locked, scrolled to the middle of the view, and
                        ' DoEvents lets the grid repaint during long selections.
                        Lock쉬트(nR, nR, -1)
                        fp.ShowRow(0, nR, VerticalPosition.Center)
                        Application.DoEvents()
                    Next i
                    ' Totals are recomputed once after the loop rather than per row.
                    ConnTemp.Close()
                    Call SCR_SUM전체재계산()
                    Call SumDisp(False)
                    GoEmptyRow(-1)
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
                ' When this setting is 0, every row already holding this item number is listed by
                ' its one-based number, and the trailing separator is removed. For example,
                ' matches on the second and fifth rows give "2" and "5" joined by the separator.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378666), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378690), "") = 0 Then
                    Dim GORAE As String = ""
                    For i = 0 To fpS.RowCount - 1
                        If nItem = fpS.Cells(i, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378696))).Value Then
                            GORAE = GORAE & CStr(i + 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378708)
                        End If
                    Next i
                    If GORAE.Length > 0 Then
                        GORAE = drLEFT(GORAE, GORAE.Length - 1)
                        Dim NewFrm As New frm품목중복입력
                        NewFrm.lb라인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378714) & GORAE
                        NewFrm.ShowDialog()
                        ' Keeping the duplicate continues, cancelling exits with the row left as
                        ' it is, and the remaining choice stores a setting through cfg and then
                        ' continues.
                        If NewFrm.rd중복입력함.Checked Then
                        ElseIf NewFrm.rd입력취소.Checked Then
                            NewFrm.Dispose()
                            ConnTemp.Close()
                            Call SCR_SUM전체재계산()
                            Call SumDisp(False)
                            Cursor = Cursors.Arrow
                            Exit Sub
                        Else
                            Call cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378728), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378752))
                        End If
                        NewFrm.Dispose()
                    End If
                End If
                mUpdate = True
                ' The taxation class and VAT type are written before pricing because the VAT and
                ' lock rules below read them.
                n과세구분 = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378758), nItem))
                nVAT = CInt(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378778), nItem))
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378788))).Text = n과세구분
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378800))).Value = nVAT

                ' Setting 1, 2 or 3 picks which item field is shown in a message box; a blank
                ' value shows nothing.
                Dim 품목속성 As String = "", 설정값 As Decimal
                설정값 = cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378814), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378832), "")
                If 설정값 = 1 Then
                    품목속성 = CStr(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378838), nItem))
                ElseIf 설정값 = 2 Then
                    품목속성 = CStr(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378850), nItem))
                ElseIf 설정값 = 3 Then
                    품목속성 = CStr(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378864), nItem))
                End If
                If 품목속성.Trim.Length > 0 Then
                    MsgBox(품목속성)
                End If

                Dim disableVatLocked As Boolean
                ' The VAT cell is editable under cfgFWORK 38, under cfgFJUNINP18 2, or under
                ' cfgFJUNINP18 0 with taxation class 99, and locked otherwise.
                If config.cfgFWORK = 38 Or config.cfgFJUNINP18 = 2 Or (config.cfgFJUNINP18 = 0 And n과세구분 = 99) Then
                    disableVatLocked = True
                Else
                    disableVatLocked = False
                End If
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378878))).Locked = Not disableVatLocked

                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378886))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378894), nItem)
                ' VAT types 1 and 3, or guraeVAT 1, lock this cell when cfgFJUN_VAT is 0 or the
                ' kind is in the locked list, and unlock it otherwise; other items are locked only
                ' for listed kinds.
                If nVAT = 1 Or nVAT = 3 Or guraeVAT = 1 Then
                    If config.cfgFJUN_VAT = 0 Or ASCAN(a부가세Lock전표, InWorkKind) > -1 Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378906))).Locked = True
                    Else
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378916))).Locked = False
                    End If
                Else
                    If ASCAN(a부가세Lock전표, InWorkKind) > -1 Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378926))).Locked = True
                    End If
                End If
                If config.cfgFWORK = 38 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378936))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378944), nItem) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378958) + ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378964), nItem)
                Else
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378974))).Text = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378982), nItem)
                End If

                If fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3378992))).Value > 0 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379010))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379022)
                ElseIf fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379038))).Value > 0 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379050))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379062)
                Else
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379074))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379086)
                End If
                ' The single-item path writes the fixed values 99 for kind 15 and 98 for kinds 16
                ' and 20, where the multi-item path uses the xKIND values.
                If InWorkKind = 15 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379096))).Value = 99
                ElseIf InWorkKind = 16 Or InWorkKind = 20 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379108))).Value = 98
                Else
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379120))).Value = InWorkKind
                End If
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379132))).Value = mCust
                If fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379144))).Value = 0 AndAlso mSa > 0 Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379152))).Value = mSa
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379160))).Text = lb사원.Text
                End If
                If is사원수수료 AndAlso mSa > 0 Then
                    Call OilUtil.F사원수수료(ConnTemp, nR, mSa, nItem, NEA)
                End If
                If is입출고창고용거래() = False Then
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379168))).Value = mJi
                End If
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379178))).Value = mJunNo
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379188))).Value = nItem

                ' mHONG is seeded with the spec text from the row or barcode before PriceConv,
                ' which here gets no last-price table.
                mHONG = 규격
                Call PriceConv(ConnTemp, nR, mDate, InWorkKind, nItem, mCust, NEA, NPR, dVatG, mJi, mSa, mHONG, False, True, False, Nothing)
                ' A zero quantity becomes 1 so a bare lookup yields one unit; under cfgFJUN_GUM 3
                ' the amount is not recomputed from quantity times price.
                If NEA = 0 Then NEA = 1
                If config.cfgFJUN_GUM <> 3 Then
                    NPR = drVAL(TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379200), -1))
                    NBU = NEA * NPR
                End If
                ' Same VAT rules as the multi-item path, with two differences: svFBANOL3 at 2
                ' forces VAT to 0, and make금액부가세 is skipped when cfgFJUN_GUM is 4 or guraeVAT is
                ' 2, so dVatG keeps its earlier value.
                If ASCAN(a부가세Lock전표, InWorkKind) > -1 Or (nVAT = 1 Or nVAT = 3 Or guraeVAT = 1) Then
                    dVatG = 0
                Else
                    If (config.cfgFJUN_GUM = 4) Or (config.cfgFJUN_GUM = 5) Or (guraeVAT >= 2) Then
                        If config.cfgFJUN_GUM <> 3 And (config.cfgFJUN_GUM <> 4) And guraeVAT <> 2 Then
                            make금액부가세(InWorkKind, nItem, NEA, NPR, NBU, dVatG, guraeVAT, nVAT, False, False, True, 0, False)
                        End If
                    Else
                        Dim BUGAPY As Decimal
                        If InWorkKind = 19 AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379206), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379230), "") = 1 Then
                            BUGAPY = GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379236), mCust)
                        Else
                            BUGAPY = svFBUGA
                        End If
                        If svFBANOL3 = 2 Then '면세사업자
                            dVatG = 0
                        Else
                            If svGUMSOSU >= 1 Then
                                dVatG = ROUND(NBU * BUGAPY, 2)
                            Else
                                If svFBANOL <= 1 Then
                                    dVatG = ROUND(NBU * BUGAPY, 0) '반올림
                                ElseIf svFBANOL = 3 Then  '올림
                                    dVatG = 소수올림(NBU * BUGAPY)
                                Else '절삭
                                    dVatG = drINT(NBU * BUGAPY)
                                End If
                            End If
                        End If
                    End If

                End If
                ' With this setting at 1, a positive pack quantity replaces NEA after amount and
                ' VAT were already computed above, and 입수반영 records that it happened.
                If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379254), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379278), "") = 1 AndAlso drVAL(입수, True) > 0 Then
                    NEA = drVAL(입수, True)
                    입수반영 = True
                End If
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379284))).Text = TRA(NEA, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379292), -1).TrimStart
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379298))).Text = TRA(NPR, xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379306), -1).TrimStart
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379312))).Text = TRG(NBU, xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379320)).TrimStart
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379326))).Text = TRG(dVatG, xxPICVAT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379336)).TrimStart

                ' Under cfgFWORK 38 (except kind 21), mHONG is split into at most three parts.
                ' ReDim Preserve makes the array exactly three long, so missing parts stay empty,
                ' and the first part is written only for a non-zero quantity.
                If config.cfgFWORK = 38 And Not (InWorkKind = 21) Then
                    Dim arrHONG() As String = Split(mHONG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379342))
                    ReDim Preserve arrHONG(2)
                    If NEA <> 0 Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379348))).Text = arrHONG(0)
                    End If
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379356))).Text = arrHONG(1)
                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379366))).Text = arrHONG(2)
                Else
                    If mHONG IsNot Nothing Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379374))).Text = mHONG
                    End If
                End If
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379382))).Value = NEA
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379390))).Value = NPR
                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379404))).Text = mHONG
                Call OilUtil.F단위컬럼레코드(nR)
                ' For kinds 15, 16 and 20, items whose class is 1 or 5 are set or BOM products.
                ' The production quantity comes from JEJOinput unless the box-in field's last
                ' character differs from the fixed text and this setting is 1, in which case
                ' quantity 1 and a part list are used without a dialog.
                If (ASCAN({15, 16, 20}, InWorkKind) > -1) And nItem > 0 Then
                    Dim tag구분 As Integer, tag총수량 As Decimal, nBoxin As String, 입력제조수량 As Decimal
                    tag구분 = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379416), nItem)
                    tag총수량 = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379432), nItem)
                    nBoxin = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379442), nItem)
                    입력제조수량 = NEA
                    If tag구분 = 1 Or tag구분 = 5 Then
                        Dim jejoi = New JEJOinput, is파트리스트발생 As Boolean
                        jejoi.제품코드 = nItem
                        jejoi.입력제조수량 = 입력제조수량
                        jejoi.nBox = tag총수량
                        Dim result As DialogResult
                        If drRIGHT(nBoxin, 1) <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379456) And cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379462), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379484), "") = 1 Then
                            result = DialogResult.OK : 입력제조수량 = 1 : is파트리스트발생 = True : jejoi.등록제조수량 = 1
                        Else
                            result = jejoi.ShowDialog
                            입력제조수량 = jejoi.입력제조수량 : is파트리스트발생 = jejoi.is파트리스트발생
                        End If
                        ' Only a confirmed, non-zero quantity rewrites the quantity cell and
                        ' expands the set through F셋트판매; 셋트포장처리중 then routes the cursor to
                        ' Go셋트처리작업완료.
                        If result = DialogResult.OK Then
                            NEA = drVAL(입력제조수량, True)
                            If NEA <> 0 Then
                                fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379490))).Text = TRA(NEA, xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379498)).TrimStart
                                Call OilUtil.F셋트판매(is파트리스트발생, jejoi.INDEX_NO, jejoi.BOM명칭, jejoi.등록제조수량)
                                셋트포장처리중 = True
                            End If
                        End If
                    End If
                End If

                ' Cursor placement: if the first unit column needs input and the item is not
                ' flagged by isLot, focus goes there; otherwise, if the second unit column needs
                ' input, defaults and industry conversions are applied first.
                If F단위입력(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379504))) = False AndAlso isLot = False Then
                    Call GF_DISP(nR, True, True)
                    Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379522)))
                ElseIf F단위입력(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379540))) = False Then
                    Dim NPR확인 As Decimal
                    NEA = drVAL(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379548))).Text)
                    NPR확인 = drVAL(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379556))).Text)
                    ' An empty quantity becomes 1, and under cfgFJUNINP5 5 a zero price gets a
                    ' fixed text.
                    If NEA = 0 Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379566))).Text = 1
                    End If
                    If NPR확인 = 0 Then
                        If config.cfgFJUNINP5 = 5 Then
                            fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379574))).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379584)
                        End If
                    End If

                    ' F특수업종(17) parses the first two characters of an item field; a code above 0
                    ' other than 11 triggers F철강통합. For example, "05" calls it and "11" does not.
                    If F특수업종(17) Then
                        Dim ITMP As String = ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379590), nItem)
                        Dim ITMPCODE As Integer = CInt(drVAL(SUBS(ITMP, 1, 2).Trim, True))
                        If ITMPCODE > 0 AndAlso ITMPCODE <> 11 Then
                            Call OilUtil.F철강통합(nR)
                        End If
                    Else
                        ' F특수업종(9) runs a query on an item field and calls s7n39윈텍 only when the
                        ' first row's field is positive; other businesses switch on cfgFWORK.
                        If F특수업종(9) Then
                            바코드자료 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379604) & CStr(ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379674), nItem)).Replace("'", "''")
                            Dim SDA1 As New OleDbDataAdapter(바코드자료, ConnTemp)
                            Dim S11 As New DataTable
                            SDA1.Fill(S11)
                            If S11.Rows.Count > 0 AndAlso NullToNum(S11.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379694))) > 0 Then
                                Call OilUtil.s7n39윈텍(nR, mHONG)
                            End If
                        Else
                            Select Case config.cfgFWORK
                                Case 7, 9, 14
                                    Call OilUtil.s7n39윈텍(nR, mHONG)
                                Case 17
                                Case 26
                                    ' Business 26 converts the quantity through s26경화기업_박스환산 and
                                    ' sets a cell to the product of two cells rounded to two
                                    ' decimals.
                                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379708))).Text = OilUtil.s26경화기업_박스환산(CDec(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379716))).Text), CStr(ItemReadFast(ConnTemp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379724), nItem)))
                                    fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379734))).Text = ROUND(CDbl(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379742))).Text) * CDbl(fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379750))).Text), 2)
                                Case 50
                                    Call OilUtil.s50진도기업_3x규격환산(nR)
                            End Select
                        End If
                    End If

                    Call GF_DISP(nR, True, True)
                    If config.cfgFWORK = 38 Then
                        Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379758)))
                    Else
                        Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379766)))
                    End If
                Else
                    ' When no unit input is pending, the quantity is set to the default from
                    ' settings unless the pack quantity was applied. Focus then goes to the first
                    ' column still needing unit input, to set completion, or to the next cell.
                    If Not 입수반영 Then
                        fpS.Cells(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379774))).Text = TRA(cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379782), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379802), ""), xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379808), -1).TrimStart
                    End If
                    Call F수량단가확인()
                    Call GF_DISP(nR, True, True)
                    If F단위입력(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379814))) = False Then
                        Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379824)))
                    ElseIf F단위입력(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379834))) = False Then
                        Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379842)))
                    ElseIf F단위입력(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379850))) = False Then
                        Call F셀편집이동(nR, pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3379858)))
                    ElseIf 셋트포장처리중 Then
                        Go셋트처리작업완료()
                    Else
                        Go다음셀이동(False)
                    End If
                End If
                ' Totals are recomputed after the connection closes, on this normal end path as on
                ' the earlier ones.
                ConnTemp.Close()
                Call SCR_SUM전체재계산()
                Call SumDisp(False)
                ' A pending next-row wait is turned into a next-row move for other handlers to act
                ' on.
                If is다음행대기 Then
                    is다음행대기 = False
                    is다음행이동 = True
                End If
                Cursor = Cursors.Arrow
            End If

        End If
    End Sub
#End Region


End Class
