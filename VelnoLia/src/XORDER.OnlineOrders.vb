Imports Microsoft.Win32
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form
    Private i구매처 As Integer '구매처
    Private i사업장 As Integer '사업장
    Private auud As OleDbCommand
    Private auue As OleDbDataReader
    Private auug As String
    Private i온라인수주번호 As Integer
    Private auui As Integer
    Private dt주문 As DataTable
    Private auuk As String
    Private Sub F온라인수주적용(ByVal orderNos As ArrayList, ByVal orderKeys As ArrayList, ByVal onlineNos As ArrayList, ByVal custIds As ArrayList, ByVal patientIds As ArrayList, _
                     ByVal vatFlag As Boolean, ByVal kindFlag As Boolean)
        ' The wait cursor is set before any work and put back in the Finally block at the end of
        ' the method.
        Me.Cursor = Cursors.WaitCursor
        Dim conn As New OleDbConnection(ConnStr)
        Dim slip1, slip2 As String, idx, appliedCount As Integer
        Dim orderNo As String, sql, onlineNoText As String, dateText As String, junNo As Integer
        Dim adapter As OleDbDataAdapter, idList As String, applied As Boolean
        ' Only the first element of orderNos, orderKeys, onlineNos and custIds is used; every
        ' patient ID is used. The date text drops "주문번호" from the first order key and keeps
        ' everything from its third character on.
        orderNo = orderNos(0) : dateText = SUBS(STRT(orderKeys(0), "주문번호", ""), 3, 10000000)
        onlineNoText = onlineNos(0) : i구매처 = custIds(0)
        ' Takes characters 1-2, 3-4 and 5-6 of the date text, so "123456" becomes "12년34월56". Only
        ' the first two characters are later used as the LIKE prefix and as the year.
        auug = SUBS(dateText, 1, 2) + "년" + SUBS(dateText, 3, 2) + "월" + SUBS(dateText, 5, 2)

        ' The numeric online order number is kept in i온라인수주번호 to find the OJHEADNO header below.
        i온라인수주번호 = CInt(drVAL(onlineNoText, True))
        idList = ""
        Try
        conn.Open()
        ' Builds one placeholder per patient. Three patients give "?,?,?," and the trim below
        ' turns that into "?,?,?".
        For idx = 0 To patientIds.Count - 1
            idList &= "?,"
        Next
        idList = drLEFT(idList, idList.Length - 1) '맨끝 , 빼기
        sql = "SELECT  *  FROM  XORDERS  WHERE  주문번호  like ?  and  환자ID  in (" + idList + ")  "

        ' OleDb binds "?" parameters by position, so the LIKE value must be added before the
        ' patient IDs, in the same order as in the SQL.
        adapter = New OleDbDataAdapter(sql, conn)
        adapter.SelectCommand.Parameters.AddWithValue("?", SUBS(auug, 1, 2) + "%")
        For idx = 0 To patientIds.Count - 1
            adapter.SelectCommand.Parameters.AddWithValue("?", patientIds(idx))
        Next
        dt주문 = New DataTable
        adapter.Fill(dt주문)
        ' auui and i사업장 are reset on every call; i사업장 is overwritten per row later in F입고전표생성.
        auui = 0
        i사업장 = 0 '공동:0
        ' When no XORDERS row matches, nothing is written, and the message below reports 0.
        If dt주문.Rows.Count > 0 Then
            FpGTITS_전표(conn)
            auud = conn.CreateCommand
            ' Values are concatenated into the SQL here rather than bound. The header is looked up
            ' with INOUTKIND 21, this supplier and the online order number.
            auud.CommandText = "SELECT  *  FROM  OJHEADNO  WHERE  YEAR  =  " + YEAR4(auug) _
                + "  and  INOUTKIND = " + CStr(21) _
                + "  and  구매처  =  " + CStr(i구매처) _
                + "  and  온라인수주번호  =  " + CStr(i온라인수주번호)
            auue = auud.ExecuteReader
            ' Only the first matching header is used. Its JUNNO, 전표1 and 전표2 go to F입고전표생성, which
            ' copies the slip texts into the new header.
            If auue.Read Then
                junNo = NullToStr(auue("JUNNO"))
                slip1 = NullToStr(auue("전표1"))
                slip2 = NullToStr(auue("전표2"))
                applied = False
                F입고전표생성(conn, orderNo, junNo, applied, slip1, slip2, vatFlag, kindFlag)
                If applied Then appliedCount += 1
            End If
            auue.Close()

        End If

        conn.Close()
        ' Reports the ticked rows (patientIds.Count, the count the caller asked about) when the
        ' slip was applied, and 0 when nothing was applied.
        MsgBox(CStr(IIf(appliedCount > 0, patientIds.Count, 0)) & "건을 온라인수주적용")
        ' ck건별조회_CheckedChanged is called with a new Object and empty EventArgs as its sender arguments after the
        ' connection is closed.
        ck건별조회_CheckedChanged(New Object, New EventArgs)
        Finally
        conn.Close()
        Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Turns the loaded XORDERS rows into a new inbound slip. It numbers the slip, optionally
    ''' checks the credit limit, writes one row per positive inspected quantity, then writes the
    ''' OJHEADNO header and stamps OJJUNLIST. applied becomes True only if at least one row is
    ''' written.
    ''' </summary>
    Private Sub F입고전표생성(ByVal conn As OleDbConnection,
                     ByVal orderNo As String,
                     ByVal junNo As Integer,
                     ByRef applied As Boolean,
                     ByVal slip1 As String,
                     ByVal slip2 As String, ByVal vatFlag As Boolean, ByVal kindFlag As Boolean)
        Try
            Dim onlineNo As Integer
            Dim orderQty As Decimal, wonPrice As Decimal, amount As Decimal '금액
            Dim custUnit, rowIdx, productId, unitKind As Integer
            Dim checkQty, convQty As Decimal
            Dim saCust As Integer
            Dim unitPrice, vat As Decimal
            Dim sheet As TIOSHEET
            Dim tablePart As String
            Dim total As Decimal

            '단처리
            custUnit = CInt(GuraeReadFast(conn, "SELECT [단위] FROM [CUSTOM] WHERE [거래처ID]=", i구매처, False, False))
            ' The sheet object is used for its fields and for slip numbering; its mDate comes from
            ' auuk, which must be set before this call.
            sheet = New TIOSHEET
            sheet.mCust = i구매처 : sheet.mSa = i사업장 : sheet.InWorkKind = 3
            sheet.tb주문번호.Text = orderNo '이것에값을넣으면생성시 값을전표리더에주어서 주문번호를 읽도록한다
            sheet.mDate = auuk '조건에 읽은일자
            ' The new slip number is allocated with kind "21" and the sheet's date; rows and the
            ' header below all carry this number.
            sheet.mJunNo = sheet.F신규번호(conn, sheet.mDate, "", "21", False) '신규번호
            '잡매출금액차감
            If svMISU_MAX >= 1 Then
                For rowIdx = 0 To dt주문.Rows.Count - 1
                    With dt주문.Rows(rowIdx)
                        i사업장 = CInt(NullToNum(.Item("H_SABUN")))
                        ' Row values are assigned with implicit conversion; a DBNull in these
                        ' columns throws, and the catch at the end shows the message.
                        orderQty = .Item("수주량")
                        wonPrice = .Item("수주단가:원화")
                        checkQty = .Item("검수량")
                        productId = .Item("제품ID")
                        unitPrice = .Item("수주단가:구매처화폐")
                        unitKind = .Item("수주화폐단위")

                    End With

                    ' PriceConv receives convQty, not checkQty, so checkQty stays the quantity the
                    ' amount is built from.
                    convQty = checkQty
                    If is단가환산 Then
                        PriceConv(conn, 0, sheet.mDate, 3, productId, i구매처, convQty, unitPrice, 0, 0, i사업장, "", True, False, False, Nothing)
                    End If

                    ' The price is passed through TRA with xxPICPR and parsed back, so the amount
                    ' uses that result. For example, quantity 3 at 1,500 gives 4,500.
                    unitPrice = drVAL(TRA(unitPrice, xxPICPR, , -1, -1), True)
                    amount = checkQty * unitPrice
                    ' VAT is zero for currency kinds 1 and 3 or customer unit 1. Otherwise
                    ' make금액부가세 is used only when the config value is 0 and either cfgFJUN_GUM ≥ 4
                    ' or custUnit ≥ 2. In all other cases VAT is the amount times svFBUGA, rounded
                    ' by the svFBANOL mode.
                    If (cfg숫자("NUM금액버림", "TAX부가세금액버림", "") = 0) Then
                        If unitKind = 1 Or unitKind = 3 Or custUnit = 1 Then
                            vat = 0
                        ElseIf cfgFJUN_GUM >= 4 Or custUnit >= 2 Then
                            make금액부가세(3, productId, checkQty, unitPrice, amount, vat, custUnit, unitKind, False, False, True, 0, False)
                        Else
                            ' For example, amount 10,005 at rate 0.1 gives 1000.5 before the
                            ' svFBANOL rounding step picks ROUND, 소수올림 or drINT.
                            vat = amount * svFBUGA
                            If svFBANOL <= 1 Then
                                vat = ROUND(vat, 0)
                            ElseIf svFBANOL = 3 Then
                                vat = 소수올림(vat)
                            Else
                                vat = drINT(vat)
                            End If
                        End If
                    Else
                        If unitKind = 1 Or unitKind = 3 Or custUnit = 1 Then
                            vat = 0
                        Else
                            vat = amount * svFBUGA
                            If svFBANOL <= 1 Then
                                vat = ROUND(vat, 0)
                            ElseIf svFBANOL = 3 Then
                                vat = 소수올림(vat)
                            Else
                                vat = drINT(vat)
                            End If
                        End If
                    End If
                    ' Rows with zero or negative inspected quantity add nothing to the total,
                    ' matching the rows skipped when writing.
                    If checkQty > 0 Then total = total + (amount + vat)
                Next
                ' The customer's balance up to the slip before the new number is added, so the
                ' limit check covers the existing balance plus this order.
                total = total + CUSTJAN_DATE(conn, sheet.mDate, sheet.mJunNo - 1, sheet.mCust, 0, 0, False)
                '잔액검사(+잡금액) > <적색>에서말고 오더형태에서도 체크되어야 정합하다
                If Not F적색한도전표제한(3, i구매처, 0, total) Then Exit Sub
            End If
            ' The row table name takes "00" plus the first two characters of the date, e.g. "12"
            ' gives XORDERS0012.
            tablePart = "00" + drLEFT(sheet.mDate, 2)

            auud = conn.CreateCommand
            ' These parameters are bound by position, so their Add order must match the column
            ' list in the INSERT below. WWKIND carries the date and WWINOUTKIND carries the 제품ID.
            auud.Parameters.Add("WWXORDER", OleDbType.Integer)
            auud.Parameters.Add("WWXROW", OleDbType.Integer)
            auud.Parameters.Add("WWKIND", OleDbType.VarChar, 8)
            auud.Parameters.Add("WWINOUTKIND", OleDbType.Integer)
            auud.Parameters.Add("WWCUST", OleDbType.Integer) '거래처
            auud.Parameters.Add("WWSABUN", OleDbType.Integer)
            auud.Parameters.Add("WWPCODE", OleDbType.VarChar, 255)
            auud.Parameters.Add("WWPJANGO", OleDbType.Decimal) '단가
            auud.Parameters.Add("WWPQTNO", OleDbType.Decimal) '검수량
            auud.Parameters.Add("WWPAMT", OleDbType.Decimal) '금액
            auud.Parameters.Add("WWVAT", OleDbType.Decimal) '부가세
            auud.Parameters.Add("WWCHULSA", OleDbType.Integer)
            auud.Parameters.Add("WWSACUST", OleDbType.Integer)
            auud.Parameters.Add("WWPRCCD", OleDbType.Decimal)
            auud.Parameters.Add("WWPDANGA", OleDbType.VarChar, 255)
            auud.Parameters.Add("WWPFLAG", OleDbType.Integer)
            auud.Parameters.Add("WWIMPORT_TAG", OleDbType.Integer)

            ' A single bigo object is reused for every row; each field is overwritten before it is
            ' encoded.
            Dim bigo As New IL91_BIGO2, orderUid As String, importTag As Integer

            For rowIdx = 0 To dt주문.Rows.Count - 1
                With dt주문.Rows(rowIdx)
                    i사업장 = CInt(NullToNum(.Item("H_SABUN")))
                    orderQty = .Item("수주량")
                    wonPrice = .Item("수주단가:원화")
                    checkQty = .Item("검수량")
                    onlineNo = .Item("온라인수주번호")
                    productId = .Item("제품ID")
                    unitPrice = .Item("수주단가:구매처화폐")
                    unitKind = .Item("수주화폐단위")
                    importTag = CInt(NullToNum(.Item("IMPORT_TAG")))
                    orderUid = NullToStr(.Item("e_orderuid"))
                End With
                convQty = checkQty
                If is단가환산 Then
                    PriceConv(conn, 0, sheet.mDate, 3, productId, i구매처, convQty, unitPrice, 0, 0, i사업장, "", True, False, False, Nothing)
                End If
                unitPrice = drVAL(TRA(unitPrice, xxPICPR, , -1, -1), True)
                amount = checkQty * unitPrice
                If (cfg숫자("NUM금액버림", "TAX부가세금액버림", "") = 0) Then
                    If unitKind = 1 Or unitKind = 3 Or custUnit = 1 Then
                        vat = 0
                    ElseIf cfgFJUN_GUM >= 4 Or custUnit >= 2 Then
                        make금액부가세(3, productId, checkQty, unitPrice, amount, vat, custUnit, unitKind, False, False, True, 0, False)
                    Else
                        vat = amount * svFBUGA
                        If svFBANOL <= 1 Then
                            vat = ROUND(vat, 0)
                        ElseIf svFBANOL = 3 Then
                            vat = 소수올림(vat)
                        Else
                            vat = drINT(vat)
                        End If
                    End If
                Else
                    If unitKind = 1 Or unitKind = 3 Or custUnit = 1 Then
                        vat = 0
                    Else
                        vat = amount * svFBUGA
                        If svFBANOL <= 1 Then
                            vat = ROUND(vat, 0)
                        ElseIf svFBANOL = 3 Then
                            vat = 소수올림(vat)
                        Else
                            vat = drINT(vat)
                        End If
                    End If

                End If

                bigo.autokey발주 = onlineNo
                If is검수량기록 Then
                    bigo.검수량 = checkQty
                Else
                    bigo.검수량 = 0
                End If
                bigo.TimeStamp = TimeStamp()
                auud.Parameters("WWXORDER").Value = sheet.mJunNo
                ' Row numbers start at 1 and advance even for skipped rows, so written rows can
                ' have gaps.
                auud.Parameters("WWXROW").Value = rowIdx + 1
                auud.Parameters("WWKIND").Value = sheet.mDate
                auud.Parameters("WWINOUTKIND").Value = productId
                ' saCust is never assigned in this method, so it stays 0. The customer column
                ' therefore gets sheet.mCust and H_SACUST gets 0.
                auud.Parameters("WWCUST").Value = IntIF(saCust > 0, saCust, sheet.mCust) '자신이냐거래처냐또다르게
                ' The same kindFlag choice of 17 or 3 is written to the header's INOUTKIND,
                ' keeping rows and header consistent.
                auud.Parameters("WWSABUN").Value = IntIF(kindFlag, 17, 3)
                auud.Parameters("WWPCODE").Value = orderUid
                auud.Parameters("WWPJANGO").Value = unitPrice
                auud.Parameters("WWPQTNO").Value = checkQty
                auud.Parameters("WWPAMT").Value = amount
                auud.Parameters("WWVAT").Value = vat
                auud.Parameters("WWCHULSA").Value = i사업장
                auud.Parameters("WWSACUST").Value = IntIF(saCust > 0, sheet.mCust, 0) '사업장공통
                auud.Parameters("WWPRCCD").Value = 0
                auud.Parameters("WWPDANGA").Value = bigo.Encoding()
                auud.Parameters("WWPFLAG").Value = 0
                auud.Parameters("WWIMPORT_TAG").Value = importTag
                ' Only rows with a positive inspected quantity are written and marked applied;
                ' other rows leave their source XORDERS row untouched.
                If checkQty > 0 Then
                    applied = True
                    auud.CommandText = " INSERT  INTO  XORDERS" & tablePart & " (수주번호,수주행번호,입고일자,제품ID,거래처ID,입출고구분,주문번호,단가,검수량,금액,부가세,H_SABUN,H_SACUST,H_PRCCD,H_PDANGA,H_PFLAG,IMPORT_TAG) VALUES (" _
                          & REPL("?,", 16) & "?)"
                    auud.ExecuteNonQuery()
                    ' Marks the source order row as received by its online order number, with the
                    ' slip date and the inspected quantity.
                    auud.CommandText = " UPDATE XORDERS  SET  입고일자='" + sheet.mDate + "',  입고량=" + CStr(checkQty) _
                                       + "  WHERE  온라인수주번호=" + CStr(onlineNo)
                    auud.ExecuteNonQuery()

                End If
            Next
            Dim note1 As String, note2 As String
            note1 = ""
            note2 = ""
            '입고오더
            auud.CommandText = "  INSERT  INTO  OJHEADNO (YEAR,INOUTKIND,JUNNO,구매처,H_SACUST,H_ZJUMUN,COM_BAN001,COM_BAN002,전표1,전표2) " _
                              + "VALUES (" + YEAR4(sheet.mDate) + "," + CStr(IntIF(kindFlag, 17, 3)) + "," + CStr(sheet.mJunNo) + "," + CStr(i구매처) + "," + CStr(i사업장) _
                              + ",'" + Replace(orderNo, "'", "''") + "','" + note1 + "','" + note2 + "','" _
                              + Replace(slip1, "'", "''") + "','" + Replace(slip2, "'", "''") + "')"
            auud.ExecuteNonQuery()
            ' Starts as "부가세추가²" and becomes "부가세추가2" when vatFlag is set. It is cleared when the
            ' order number contains neither "자" nor "재", i.e. both drAT lookups return 0.
            Dim 부가세추가2 As String
            부가세추가2 = "부가세추가²"
            If vatFlag Then 부가세추가2 = "부가세추가2"
            If drAT("자", orderNo, False) = 0 AndAlso drAT("재", orderNo, False) = 0 Then
                부가세추가2 = ""
            End If
            ' Stamps the journal entry found by the header lookup (junNo), not the new slip
            ' number, with the current date and time.
            auud.CommandText = " UPDATE  OJJUNLIST  SET  입력일자='" + DTOC4(Now, False) + "',입력시간='" + Format(Now, "HH:mm:ss") _
                + "',부가세추가='" + 부가세추가2 + "'  WHERE  JUNNO=" + CStr(junNo)
            auud.ExecuteNonQuery()
        Catch ex As Exception
            ' There is no transaction, so statements already run before an exception stay in the
            ' database; only the message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cb온라인수주_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb온라인수주.SelectedIndexChanged
        ' The handler does nothing unless is로드완료 is True; otherwise it calls F주문목록읽기 and then F주문내역읽기 with
        ' an empty string, in that order.
        If Not is로드완료 Then Exit Sub
        F주문목록읽기()
        F주문내역읽기("")
    End Sub
End Class
