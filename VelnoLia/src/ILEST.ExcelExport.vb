Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    Private Sub ExINSHEETNAME1(ByVal xlsPath As String, ByVal sheetName As String)
        ' When xxENV.e6EgGHlmH(9664) returns True the export stops here, before any file or
        ' database connection is opened.
        If xxENV.e6EgGHlmH(9664) Then
            Exit Sub
        End If
        ' The connection string is the sheet path placed between two fixed pieces; if opening
        ' with it fails, a second pair of pieces is tried before giving up.
        Dim vzConnStr As String = xxENV.eaFkVdCf4(1812218) & xlsPath & xxENV.eaFkVdCf4(1812312)
        Dim vzConn As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim vzCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim vzAdapter As System.Data.OleDb.OleDbDataAdapter
        Try
            vzConn = New OleDb.OleDbConnection(vzConnStr) 'connection Open
            vzConn.Open()
        Catch oErr As Exception
            Try
                vzConnStr = xxENV.eaFkVdCf4(1812394) & xlsPath & xxENV.eaFkVdCf4(1812490)
                vzConn = New OleDb.OleDbConnection(vzConnStr) 'connection Open
                vzConn.Open()
            Catch oErrA As Exception
                ' Both connection attempts failed, so the user gets a message prefixed with
                ' the sheet name, an external process is started, and the export ends.
                MsgBox(sheetName & xxENV.eaFkVdCf4(1812572))
                Process.Start(xxENV.eaFkVdCf4(1812734))
                Exit Sub
            End Try
        End Try
        Dim vzSql As String
        Dim vzTable As System.Data.DataTable
        Try
            ' The query is built by placing sheetName between two fixed pieces, and the rows
            ' it returns fill vzTable, which is then passed, together with the command and
            ' sheet name, to every later F셀값바꾸기 call.
            vzSql = xxENV.eaFkVdCf4(1812862) & sheetName & xxENV.eaFkVdCf4(1812896)
            vzAdapter = New System.Data.OleDb.OleDbDataAdapter(vzSql, vzConn)
            vzTable = New System.Data.DataTable
            vzAdapter.Fill(vzTable)
        Catch oErr As Exception
            ' If the sheet cannot be read, the user sees a message naming the sheet and
            ' nothing is written.
            MsgBox(sheetName & xxENV.eaFkVdCf4(1812904))
            vzConn.Close()
            Exit Sub
        End Try
        Dim vzTitle = ""
        ' A blank title box falls back to the form's own caption; otherwise the box text is
        ' passed through STRT with an empty third argument.
        If tb제목.Text.Trim = "" Then
            vzTitle = Text
        Else
            vzTitle = STRT(tb제목.Text, xxENV.eaFkVdCf4(1812932), "")
        End If
        Dim vzDateText As String
        ' SelectedIndex is zero-based, so the first combo entry maps to case 1; with no
        ' selection SelectedIndex is -1 and no case matches.
        Select Case cb일자표시.SelectedIndex + 1
            Case 1
                vzDateText = YEAR4(mDate) & xxENV.eaFkVdCf4(1812938) & YOIL(CTOD(mDate), False) & xxENV.eaFkVdCf4(1812944) & STRT(mDate, xxENV.eaFkVdCf4(1812960), "") & xxENV.eaFkVdCf4(1812966) & STRZERO(mJunNo, 3)
            Case 2
                ' This uses only parts of YEAR4(mDate), taken with SUBS at positions 1,4 and
                ' 6,2, joined by fixed text.
                vzDateText = SUBS(YEAR4(mDate), 1, 4) & xxENV.eaFkVdCf4(1812972) & SUBS(YEAR4(mDate), 6, 2) & xxENV.eaFkVdCf4(1812980)
            Case 3
                vzDateText = SUBS(YEAR4(mDate), 1, 4) & xxENV.eaFkVdCf4(1813000)
            Case 4
                ' Case 4 is fixed text with no date in it, and case 5 sends an empty value.
                vzDateText = xxENV.eaFkVdCf4(1813034)
            Case 5
                vzDateText = ""
            Case 6
                ' This is like case 1 but leaves out the STRT and mJunNo parts.
                vzDateText = YEAR4(mDate) & xxENV.eaFkVdCf4(1813068) & YOIL(CTOD(mDate), False) & xxENV.eaFkVdCf4(1813074)
        End Select

        ' The command created at declaration is replaced by one from the open workbook
        ' connection, and this single command is shared by every F셀값바꾸기 and vyn call below.
        vzCmd = vzConn.CreateCommand

        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813080), vzTitle)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813092), tb건명.Text)
        ' This value is sent whatever the date display choice is, using the same mDate and
        ' mJunNo pieces as case 1.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813104), xxENV.eaFkVdCf4(1813120) & STRT(mDate, xxENV.eaFkVdCf4(1813130), "") & xxENV.eaFkVdCf4(1813136) & STRZERO(mJunNo, 3))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813142), vzDateText)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813156), DTOC4(dt납기.Value, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813170), DTOC4(dt유효.Value, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813184), tb납품장소.Text)
        ' 지불조건
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813200), TRG(drVAL(tb계약금.Text.Trim, True), xxPICGUM, xxENV.eaFkVdCf4(1813214)).Trim)
        ' Both payment amounts are parsed from their text boxes with drVAL, then formatted
        ' with TRG and the xxPICGUM picture and trimmed.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813220), TRG(drVAL(tb중도금.Text.Trim, True), xxPICGUM, xxENV.eaFkVdCf4(1813234)).Trim)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813240), tb기타1.Text)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813254), tb기타2.Text)

        ' A second connection, to the application database, stays open until the end because
        ' the customer, supplier, item and category lookups inside the row loop all read
        ' through it.
        Dim connST02 As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        Try
        connST02.Open()
        ' The customer fields come from GuraeReadFast keyed by mCust, with one field name per
        ' call; the customer name itself comes from mCustName rather than a lookup.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813268), Me.mCustName)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813286), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813308), mCust, False, False)) '대표자
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813320), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813340), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813350), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813368), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813378), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813398), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813410), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813428), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813438), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813456), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813468), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813488), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813502), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813522), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813534), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813552), mCust, False, False))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813564), DBUtil.GuraeReadFast(connST02, xxENV.eaFkVdCf4(1813586), mCust, False, False))
        ''보내는 사업자
        If mSa > 0 Then
            ' The supplier fields are sent only when mSa is positive; with mSa at 0 or below,
            ' these five keys receive nothing.
            Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813600), DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1813614), mSa, True))
            Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813626), DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1813642), mSa, True))
            Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813652), DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1813670), mSa, True))
            Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813682), DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1813698), mSa, True))
            Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813710), DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1813726), mSa, True))
        End If
        ' VatUtil.sv공급자대체 is called with fixed arguments, so this value does not depend on the
        ' current document.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813738), VatUtil.sv공급자대체(xxENV.eaFkVdCf4(1813754), "", "", False, 0))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1813776), tb주문번호.Text)
        ' Rows 1 through GetUpperBound(0) of this two-dimensional array hold a field key in
        ' column 1, and every item row is checked against each key; row 0 is never read.
        Dim vzFields As System.Array = F016_청구서견적서(27, True)
        Dim vzGubun, vzRowNo, vzRefNo, vzSaNo, vzItemNo, vzUpjang As Integer
        Dim vzQty, vzUnit, vzPrice, vzAmt, vzVat As Decimal
        Dim sumQty, sumAmt, sumVat As Decimal
        Dim vzItemText, vzNameText, vzMemoText, vzRemarkText As String
        Dim vzQtyText, vzUnitText, vzPriceText, vzAmtText, vzVatText As String
        Dim vzLastMemo As String
        Dim vzKey As String
        Dim vzValue As String
        Dim vzSeq As Integer
        Dim vzLastRow As Integer
        ' Every grid row is visited: rows of any kind count toward the totals, but only rows
        ' with an item number produce an item block.
        For vzRow As Integer = 0 To Fps전표.RowCount - 1
            With Fps전표
                ' The cell Values are assigned to Integer and Decimal variables through
                ' implicit conversion; each column index is looked up by name through f전표.pos
                ' on every row.
                vzGubun = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813792), True, True)).Value
                vzRowNo = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813804), True, True)).Value
                vzRefNo = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813816), True, True)).Value
                vzSaNo = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813826), True, True)).Value
                vzItemNo = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813834), True, True)).Value
                vzUpjang = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813846), True, True)).Value
                ' These numeric Values are overwritten below by parsing the displayed text, so
                ' the totals follow what the grid shows.
                vzQty = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813858), True, True)).Value
                vzPrice = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813866), True, True)).Value
                vzAmt = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813880), True, True)).Value
                vzVat = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813890), True, True)).Value
                ' The Text reads give the displayed, formatted strings, which are sent as they
                ' are for quantity, unit, price, amount and VAT.
                vzItemText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813900), True, True)).Text
                vzNameText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813908), True, True)).Text
                vzMemoText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813916), True, True)).Text
                vzRemarkText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813924), True, True)).Text
                vzQtyText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813932), True, True)).Text
                vzUnitText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813940), True, True)).Text
                vzPriceText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813950), True, True)).Text
                vzAmtText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813958), True, True)).Text
                vzVatText = .Cells(vzRow, f전표.pos(xxENV.eaFkVdCf4(1813966), True, True)).Text
                vzLastMemo = vzMemoText
            End With
            '--
            vzQty = drVAL(vzQtyText, True)
            vzUnit = drVAL(vzUnitText, True)
            vzPrice = drVAL(vzPriceText, True)
            vzAmt = drVAL(vzAmtText, True)
            vzVat = drVAL(vzVatText, True)
            Select Case vzGubun
                ' Rows whose gubun is 5, 6, 11 or 12 are left out of the totals. For example,
                ' a gubun 1 row with amount 1000 and VAT 100 plus a gubun 5 row with amount
                ' 500 give sumAmt 1000, sumVat 100 and a total of 1100.
                Case 5, 6, 11, 12
                Case Else
                    sumQty += vzQty
                    sumAmt += vzAmt
                    sumVat += vzVat
            End Select
            ' A row without a positive item number still counts toward the totals above but
            ' writes no fields.
            If vzItemNo > 0 Then
                ' After the loop this holds the grid index of the last item row, or 0 if there
                ' was none.
                vzLastRow = vzRow
                For vzField As Integer = 1 To vzFields.GetUpperBound(0)
                    vzKey = vzFields(vzField, 1)
                    ' The value is reset for each key, so a key no case matches stays blank
                    ' and is skipped by the check after the Select.
                    vzValue = ""
                    ' Select Case takes the first Case that matches, so if two keys are equal,
                    ' only the earlier branch runs.
                    Select Case vzKey
                        Case xxENV.eaFkVdCf4(1813976) : vzValue = YEAR4(mDate)
                        Case xxENV.eaFkVdCf4(1813984) : vzValue = STRT(mDate, xxENV.eaFkVdCf4(1813994), "")
                        Case xxENV.eaFkVdCf4(1814000) : vzValue = vzItemNo
                        Case xxENV.eaFkVdCf4(1814012) : vzValue = F대분류명(connST02, vzUpjang, 0) ' 대분류명
                        Case xxENV.eaFkVdCf4(1814022) : vzValue = vzItemText
                        Case xxENV.eaFkVdCf4(1814030), xxENV.eaFkVdCf4(1814038)
                            ' Only when config.cfgFWORK equals 38 is the name passed through
                            ' SUBS(…, 10, 10000000); otherwise the grid text is sent
                            ' unchanged.
                            If config.cfgFWORK = 38 Then
                                vzValue = SUBS(vzNameText, 10, 10000000)
                            Else
                                vzValue = vzNameText
                            End If
                        ' This key deliberately produces an empty value, so it is never sent.
                        Case xxENV.eaFkVdCf4(1814048)
                        Case xxENV.eaFkVdCf4(1814064), xxENV.eaFkVdCf4(1814072) : vzValue = vzMemoText
                        Case xxENV.eaFkVdCf4(1814082), xxENV.eaFkVdCf4(1814092) : vzValue = vzUnitText
                        Case xxENV.eaFkVdCf4(1814100) : vzValue = vzMemoText
                        Case xxENV.eaFkVdCf4(1814108), xxENV.eaFkVdCf4(1814116) : vzValue = vzQtyText.Trim
                        ' While ck단가금액 is unchecked, price, amount, VAT and amount-plus-VAT
                        ' stay blank, so the item blocks carry no money figures.
                        Case xxENV.eaFkVdCf4(1814124) : If ck단가금액.Checked = True Then vzValue = vzPriceText.Trim
                        Case xxENV.eaFkVdCf4(1814132) : If ck단가금액.Checked = True Then vzValue = vzAmtText.Trim
                        Case xxENV.eaFkVdCf4(1814140) : If ck단가금액.Checked = True Then vzValue = vzVatText.Trim
                        ' The sum uses the values parsed by drVAL from the cell text, so a row
                        ' showing 1000 and 100 sends 1100 formatted with TRG and xxPICGUM.
                        Case xxENV.eaFkVdCf4(1814150) : If ck단가금액.Checked = True Then vzValue = TRG(vzAmt + vzVat, xxPICGUM, xxENV.eaFkVdCf4(1814162)).Trim
                        ' Each item-master key reads its own field by vzItemNo over the shared
                        ' database connection, once per key per item row.
                        Case xxENV.eaFkVdCf4(1814168) : vzValue = ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814182), vzItemNo, False, False)
                        Case xxENV.eaFkVdCf4(1814194) : vzValue = ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814208), vzItemNo, False, False)
                        Case xxENV.eaFkVdCf4(1814222) : vzValue = ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814230), vzItemNo, False, False)
                        Case xxENV.eaFkVdCf4(1814244) : vzValue = ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814256), vzItemNo, False, False)
                        ' vzSeq counts only item rows that reach this key, unlike the row
                        ' number in the key. For example, items on grid rows 0 and 2 get
                        ' sequence values 1 and 2 but key numbers 1 and 3.
                        Case xxENV.eaFkVdCf4(1814270) : vzSeq += 1 : vzValue = drSTR(vzSeq, 4)
                        Case xxENV.eaFkVdCf4(1814280) : vzValue = vzRemarkText
                        Case xxENV.eaFkVdCf4(1814292) : vzValue = xxENV.eaFkVdCf4(1814302)
                        ' The numeric item-master fields are formatted with TRA and the
                        ' xxPICPR picture, then trimmed.
                        Case xxENV.eaFkVdCf4(1814314) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814326), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814338), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814344) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814356), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814368), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814374) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814386), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814398), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814404) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814414), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814428), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814434), xxENV.eaFkVdCf4(1814444)
                            Dim js, rr As String
                            js = vzNameText
                            rr = vzMemoText
                            ' Of the two keys in this Case, the one matching this comparison
                            ' takes element 0 of F자유규격's result, and the other takes element
                            ' 1; both are built from the row's name and memo text.
                            If vzKey = xxENV.eaFkVdCf4(1814454) Then
                                vzValue = F자유규격(js, rr)(0)
                            Else
                                vzValue = F자유규격(js, rr)(1)
                            End If
                        Case xxENV.eaFkVdCf4(1814464), xxENV.eaFkVdCf4(1814476)
                            Dim itMas As Decimal
                            ' The item-master value is stored as Decimal and passed to Ea2Box
                            ' with the row quantity; the two keys differ only in Ea2Box's last
                            ' argument.
                            itMas = ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814490), vzItemNo, False, False)
                            Select Case vzKey
                                Case xxENV.eaFkVdCf4(1814500) : vzValue = Ea2Box(itMas, vzQty, True, 0, 0, False)
                                Case xxENV.eaFkVdCf4(1814512) : vzValue = Ea2Box(itMas, vzQty, True, 0, 0, True)
                            End Select
                        Case xxENV.eaFkVdCf4(1814526) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814538), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814550), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814556) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814568), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814580), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814586) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814598), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814610), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814616) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814628), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814640), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814646) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814658), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814670), -1, -1).Trim
                        Case xxENV.eaFkVdCf4(1814676) : vzValue = TRA(ItemUT.ItemReadFast(connST02, xxENV.eaFkVdCf4(1814688), vzItemNo, False, False), xxPICPR, xxENV.eaFkVdCf4(1814700), -1, -1).Trim
                            ' 사업자
                        Case config.SaName(xxENV.eaFkVdCf4(1814706))
                            ' This key is computed at run time by config.SaName and matched
                            ' like the fixed keys; it looks up the row's own vzSaNo only when
                            ' that number is positive.
                            If vzSaNo > 0 Then vzValue = DBUtil.SaReadFast(connST02, xxENV.eaFkVdCf4(1814714), vzSaNo, True) Else vzValue = ""
                            ' 청구항목
                        Case xxENV.eaFkVdCf4(1814726) : vzValue = drSPLIT(vzMemoText, xxENV.eaFkVdCf4(1814744), 2, 1000)(0)
                        ' Both memo-derived keys start from the same memo text: the one above
                        ' takes element 0 of drSPLIT, and this one takes what F적요공백_뒤 returns.
                        Case xxENV.eaFkVdCf4(1814750) : vzValue = F적요공백_뒤(vzMemoText)
                    End Select
                    If vzValue.Trim <> "" Then
                        ' The key is the field name wrapped in fixed text, with the grid row
                        ' index plus one, so grid row 4 gives 5; rows without items leave gaps
                        ' in the numbering rather than shifting later blocks.
                        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814768) & vzKey & (vzRow + 1) & xxENV.eaFkVdCf4(1814774), vzValue)
                    End If
                Next
            End If
        Next
        ' vzLastRow + 2 is the row number right after the last item block, so a last item on
        ' grid row 7 (number 8) puts this fixed text at 9; with no items it lands at 2.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814780) & (vzLastRow + 2) & xxENV.eaFkVdCf4(1814790), xxENV.eaFkVdCf4(1814796))
        ' The totals gathered in the loop are formatted with TRG and xxPICGUM and trimmed.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814828), TRG(sumQty, xxPICGUM, xxENV.eaFkVdCf4(1814840)).Trim)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814846), TRG(sumAmt, xxPICGUM, xxENV.eaFkVdCf4(1814862)).Trim)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814868), TRG(sumVat, xxPICGUM, xxENV.eaFkVdCf4(1814882)).Trim)
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814888), TRG(sumAmt + sumVat, xxPICGUM, xxENV.eaFkVdCf4(1814904)).Trim)
        ' The same grand total of amount plus VAT is written out in words by Number2Hangle
        ' under two separate keys.
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814910), Number2Hangle(sumAmt + sumVat))
        Call F셀값바꾸기(vzCmd, vzTable, sheetName, xxENV.eaFkVdCf4(1814930), Number2Hangle(sumAmt + sumVat))
        ' vyn is called once, last, with the same command, table and sheet name after all
        ' values have been passed.
        Call vyn(vzCmd, vzTable, sheetName)
        ' Both connections are closed after vyn returns, or when any step above throws.
        Finally
            vzConn.Close()
            connST02.Close()
        End Try
    End Sub

End Class
