Partial Module ItemUT

    ''' <summary>
    ''' Rebuilds one item's month figures in every warehouse table whose OUTARR entry is
    ''' positive. It loads or creates each table's row, zeroes the month column and adds in the
    ''' vouchers read for strBEFOREDATE. It then recomputes the balance and saves only the
    ''' tables that changed. It returns True, or False when a warehouse table cannot be read.
    ''' </summary>
    Private Function Insert이전전표수량(strBEFOREDATE As String, Now품목코드 As Integer) As Boolean
        Dim CON As New System.Data.OleDb.OleDbConnection(ConnStr)
        Dim curBAL As Decimal
        Dim i As Integer
        Dim j As Integer
        Dim DA() As OleDb.OleDbDataAdapter
        Dim Builder As OleDb.OleDbCommandBuilder

        Dim DT As New DataTable()
        ' Arrays get upper bound xxJIEA and every loop starts at 1, so slot 0 is never used
        ' and slot i belongs to OUTARR(i).
        ReDim DA(xxJIEA)
        Dim DTSTK(xxJIEA) As DataTable
        Dim DVSTK(xxJIEA) As DataView
        ' Set to 1 when warehouse i's row was changed in a way that must be saved. Only
        ' flagged tables are recomputed and written back at the end.
        Dim NEED(xxJIEA) As Integer 'INSERT NEED

        Dim Row1 As DataRow

        Dim strYM As String

        strYM = SUBS(strBEFOREDATE, 4, 2)
        CON.Open()
        Try

        For i = 1 To xxJIEA
            If OUTARR(i) > 0 Then
                ' The command text is built from the first two characters of strBEFOREDATE,
                ' the warehouse index padded to three digits and the item code, so each
                ' warehouse index reads its own source.
                DA(i) = New OleDb.OleDbDataAdapter(c96 & drLEFT(strBEFOREDATE, 2) & STRZERO(i, 3) & c97 & Now품목코드, CON)
                ' The builder lets DA(i).Update at the end generate insert and update commands
                ' for the new or modified row.
                Builder = New System.Data.OleDb.OleDbCommandBuilder(DA(i))

                DTSTK(i) = New DataTable()
                Try
                    ' If the fill fails, the message is shown and the function returns False
                    ' without saving any table.
                    DA(i).Fill(DTSTK(i))
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return False
                End Try

                DVSTK(i) = New DataView(DTSTK(i))
                DVSTK(i).RowStateFilter = DataViewRowState.CurrentRows
                'RE-CREATE
                If DVSTK(i).Count = 0 Then
                    ' No row exists for this item yet. Columns from index 1 onward are set to
                    ' 0, so the += arithmetic below never meets DBNull. The row is Added, so
                    ' Update inserts it.
                    Row1 = DTSTK(i).NewRow
                    Row1(c98) = Now품목코드
                    For j = 1 To DTSTK(i).Columns.Count - 1
                        Row1(j) = 0
                    Next
                    DTSTK(i).Rows.Add(Row1)

                End If

                ' Only row 0 of the view is ever used, so each table is expected to hold one
                ' row for the item.
                If DVSTK(i)(0)(c99 + strYM) <> 0 Then
                    NEED(i) = 1
                End If
                ' This zeroing is saved only if NEED(i) ends up 1; otherwise the change stays
                ' in memory and is dropped.
                DVSTK(i)(0)(c100 + strYM) = 0
            End If
        Next i

        Dim sTMeno As String = c101 & drLEFT(strBEFOREDATE, 2) & c102 & Now품목코드 &
                                c103 & strBEFOREDATE & c104

        Dim DAJEGO As New OleDb.OleDbDataAdapter(sTMeno, CON)
        DAJEGO.Fill(DT)
        Dim DVJEGO As New DataView(DT)

        Dim bCode As Integer

        Dim iVOCODE As Integer
        Dim iCODE1 As Integer
        Dim iCODE2 As Integer

        Dim curINOUTQTY As Decimal
        Dim curINOUTQTY_BAN As Decimal
        Dim curINOUTQTY_IBAN As Decimal
        Dim curINOUTQTY_IBAN2 As Decimal

        Dim iQ As Integer

        DVJEGO.RowStateFilter = DataViewRowState.CurrentRows

        ' When bCode is 99, no voucher is classified and the final pass zeroes columns instead
        ' of summing the balance.
        bCode = CInt(ItemRead(c106, Now품목코드, False, False))

        For iQ = 0 To DVJEGO.Count - 1
            iVOCODE = CInt(DVJEGO(iQ)(c107))
            iCODE1 = CInt(DVJEGO(iQ)(c108))
            iCODE2 = CInt(DVJEGO(iQ)(c109))
            curINOUTQTY = CDec(DVJEGO(iQ)(c110))

            ' Reset for each voucher, so a quantity from one voucher never carries into the
            ' next.
            curINOUTQTY_BAN = 0
            curINOUTQTY_IBAN = 0
            curINOUTQTY_IBAN2 = 0

            If bCode <> 99 Then
                If iVOCODE = 1 Or iVOCODE = 3 Then
                    If curINOUTQTY >= 0 OrElse svBANIB <> 1 Then
                        curINOUTQTY_BAN = -curINOUTQTY
                    End If

                ElseIf iVOCODE = 10 AndAlso svBANIB = 1 Then

                ElseIf iVOCODE = 99 Then
                    curINOUTQTY_BAN = -curINOUTQTY

                ElseIf iVOCODE = 2 Or iVOCODE = 4 Or iVOCODE = 10 Or iVOCODE = 15 Or iVOCODE = 16 Then
                    ' Type 10 reaches this branch only when svBANIB is not 1, because the
                    ' empty branch above catches that case first.
                    curINOUTQTY_BAN = curINOUTQTY

                ElseIf iVOCODE = 17 Then
                    curINOUTQTY_BAN = -curINOUTQTY
                    curINOUTQTY_IBAN = curINOUTQTY

                ElseIf iVOCODE = 18 Then
                    curINOUTQTY_BAN = curINOUTQTY
                    curINOUTQTY_IBAN = -curINOUTQTY

                ElseIf iVOCODE = 20 Then
                    curINOUTQTY_IBAN2 = curINOUTQTY

                ElseIf iVOCODE = 19 Or iVOCODE = 22 Or iVOCODE = 98 Then
                    curINOUTQTY_IBAN = -curINOUTQTY

                ElseIf iVOCODE = 23 Or iVOCODE = 27 Then
                    curINOUTQTY_IBAN = curINOUTQTY

                ElseIf iVOCODE = 26 Then
                    curINOUTQTY_IBAN = -curINOUTQTY
                    ' Type 26 moves stock between two warehouses. For a quantity of 5,
                    ' iCODE1's c129 month column gets -5 and iCODE2's c131 month column gets
                    ' +5.
                    curINOUTQTY_IBAN2 = curINOUTQTY

                End If
            End If

            If curINOUTQTY_IBAN <> 0 Then
                ' ASCAN maps the voucher's warehouse code back to its index in OUTARR. A
                ' result of 0 or less skips the voucher for that side.
                i = ASCAN(OUTARR, iCODE1)
                If i > 0 Then
                    ' Writing through the view changes the DataTable row itself, so Update
                    ' sees it as modified.
                    DVSTK(i)(0)(c129 + strYM) += curINOUTQTY_IBAN
                    NEED(i) = 1
                End If
            End If

            If curINOUTQTY_IBAN2 <> 0 Then
                i = ASCAN(OUTARR, iCODE2)
                If i > 0 Then
                    DVSTK(i)(0)(c131 + strYM) += curINOUTQTY_IBAN2
                    NEED(i) = 1
                End If
            End If
        Next

        For i = 1 To xxJIEA
            If OUTARR(i) > 0 AndAlso NEED(i) = 1 Then
                If bCode = 99 Then
                    DVSTK(i)(0)(c132) = 0
                    DVSTK(i)(0)(c133) = 0
                    DVSTK(i)(0)(c134 + strYM) = 0
                Else
                    ' The balance is the c135 value plus the twelve month columns c136 & "01"
                    ' through "12". For example, 10 plus months of 3 and -1 (all others 0)
                    ' stores 12 in c138.
                    curBAL = CDec(DVSTK(i)(0)(c135))
                    For j = 1 To 12
                        curBAL += DVSTK(i)(0)(c136 + STRZERO(j, 2))
                    Next
                    DVSTK(i)(0)(c138) = curBAL
                End If
            End If
        Next


        For i = 1 To xxJIEA
            If OUTARR(i) > 0 AndAlso NEED(i) = 1 Then
                ' Tables never flagged are not written, even though their month column was
                ' zeroed above.
                DA(i).Update(DTSTK(i))
            End If
        Next
        Finally
            CON.Close()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Fills a 15-row print grid for one item. Rows 1 to 3 are summary periods and rows 4 to 15
    ''' are twelve successive months. Each row sums item rows read for every year in the
    ''' DemoCheck range. The results are shown in a modal form whose subtitle gives head-office
    ''' stock and unit price.
    ''' </summary>
    Public Function F품목최근판매현황(Now품목코드 As Integer) As Boolean
        Dim con As System.Data.OleDb.OleDbConnection
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dv As DataView
        Dim sMeno As String
        Dim sYM, sYr As String
        Dim sTranGbn As String
        Dim iQ As Integer
        Dim strMDATE, strTCLTCD As String
        Dim iMonthsN As Integer
        Dim iInstances As Integer
        Dim nDATE1, nDATE2 As Integer
        Dim i As Integer
        Dim iY As Integer
        Dim arrMonth() As String, arrMonth2() As String

        Dim curIPGO(,) As Decimal
        Dim curAMT1() As Decimal, curQTY1() As Decimal
        Dim curAMT2() As Decimal, curQTY2() As Decimal
        Dim alREC As ArrayList

        Dim curTRANPR As Decimal
        Dim cur본사재고 As Decimal

        Dim frmP As frmPRINT

        Cursor.Current = Cursors.WaitCursor

        frmP = New frmPRINT
        ' The form is added to al독립폼 together with an empty string.
        al독립폼.Add(New Object() {frmP, ""})
        With frmP

            .c환경폭디폴트 = c88
            .c환경폰트디폴트 = c89

            .Text = c90
            .Title = .Text

            ' Six grid columns, each with a field name, a picture format and a third value.
            ' The first column, which holds the period labels, has no format.
            .spFIELD = {{c91, "", ""},
                    {c92, xxPICGUM, c93},
                    {c94, xxPICGUM, c95},
                    {c443, xxPICGUM, c444},
                    {c445, xxPICEA, c446},
                    {c447, xxPICEA, c448}}
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
            ' Fifteen grid rows match the fifteen periods. The period arrays use indexes 1 to
            ' 15, and period i is written to grid row i-1.
            .fpS.RowCount = 15

            ReDim arrMonth(15)
            ReDim arrMonth2(15)
            ReDim curIPGO(15, 6)
            ReDim curAMT1(15)
            ReDim curQTY1(15)
            ReDim curAMT2(15)
            ReDim curQTY2(15)
            alREC = New ArrayList

            arrMonth2(1) = c151
            arrMonth2(2) = c152
            arrMonth2(3) = c153

            sMeno = DTOC(x가상시계, False, 0)
            ' Each arrMonth entry is a start date and an end date. The totalling loop reads
            ' the start from position 1 and the end from position 10, each 8 characters long,
            ' so both parts must keep that length.
            arrMonth(1) = drLEFT(sMeno, 5) & c154 & ENDDAY(sMeno)
            arrMonth(2) = drLEFT(sMeno, 2) & c155 & drLEFT(sMeno, 2) & c156
            ' The year minus 1901, i.e. last year counted from 1900. For example, 2024 gives
            ' 123, which cYY4 then formats.
            iY = YEAR(x가상시계) - 1900 - 1
            arrMonth(3) = cYY4(iY) & c157 & cYY4(iY) & c158
            sYM = drLEFT(sMeno, 5)
            For i = 1 To 12
                ' Each step feeds the previous result back into MONTHCH2, so rows 4 to 15 get
                ' twelve consecutive months.
                sYM = MONTHCH2(sYM, c159)
                arrMonth2(3 + i) = YEAR4(SUBS(sYM, 1, 2)) & c160 & SUBS(sYM, 4, 2) & c161
                arrMonth(3 + i) = sYM & c162 & sYM & c163
            Next
            For i = 1 To 15
                .fpS.Cells(i - 1, .pos(c164, True)).Text = arrMonth2(i)
            Next
            .fpS.Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

            iMonthsN = nYY4(drLEFT(arrMonth(3), 2))
            iInstances = nYY4(drLEFT(sMeno, 2))

            con = New System.Data.OleDb.OleDbConnection(ConnStr)
            dt = New DataTable()
            dv = New DataView(dt)
            dv.RowStateFilter = DataViewRowState.CurrentRows

            con.Open()

            ' The query range runs from the start of row 3's period to the virtual clock's
            ' date.
            strMDATE = drLEFT(arrMonth(3), 8)
            strTCLTCD = DTOC(x가상시계, False, 0)
            ' When DemoCheck returns False, the function leaves without showing the form.
            ' Otherwise it sets nDATE1 and nDATE2 as the year range to query.
            If DemoCheck(strMDATE, strTCLTCD, nDATE1, nDATE2, True) = False Then Exit Function


            Dim ib As Integer
            ' One query is run per year, all filling the same table, so the rows accumulate
            ' across years.
            For ib = nDATE1 To nDATE2
                sMeno = c165 & cYY(ib) &
                        c166 & Now품목코드 & c167 & strMDATE & c168 & strTCLTCD & c169
                da = New System.Data.OleDb.OleDbDataAdapter(sMeno, con)
                da.Fill(dt)
            Next

            curTRANPR = CDec(ItemReadFast(con, c170, Now품목코드, False, False))
            sTranGbn = CStr(ItemReadFast(con, c171, Now품목코드, False, False))
            sYr = CStr(ItemReadFast(con, c172, Now품목코드, False, False))

            ' F본사재고 returns an array, and element 1 is taken as the head-office stock.
            cur본사재고 = C본사재고.F본사재고(False, Now품목코드, -1, False)(1)

            frmP.SubTitle = {sTranGbn, sYr,
                            c183 & TRA(cur본사재고, xxPICEA, c185, -1, -1).Trim & c186 &
                            TRA(curTRANPR, xxPICPR, c189, -1, -1).Trim & c190 & Now품목코드 & c191}
            con.Close()

            For iQ = 0 To dt.Rows.Count - 1
                With dt.Rows(iQ)
                    For i = 1 To 15
                        ' A row is added to every period whose range contains it, so
                        ' overlapping periods each count it.
                        If YEAR4(.Item(c175)) >= YEAR4(SUBS(arrMonth(i), 1, 8)) And YEAR4(.Item(c176)) <= YEAR4(SUBS(arrMonth(i), 10, 8)) Then
                            ' A positive c177 puts the row in the first amount and quantity
                            ' totals. Zero or negative puts it in the second.
                            If .Item(c177) > 0 Then
                                curAMT1(i) += .Item(c179)
                                curQTY1(i) += .Item(c180)
                            Else
                                curAMT2(i) += .Item(c181)
                                curQTY2(i) += .Item(c182)
                            End If
                        End If
                    Next
                End With
            Next

            For i = 1 To 15
                .fpS.Cells(i - 1, .pos(c192, True)).Text = TRG(curAMT1(i), xxPICGUM, c193)
                .fpS.Cells(i - 1, .pos(c194, True)).Text = TRG(curAMT2(i), xxPICGUM, c195)
                ' This column is not stored data: it is the first quantity total times the
                ' item's unit price curTRANPR.
                .fpS.Cells(i - 1, .pos(c196, True)).Text = TRG(curQTY1(i) * curTRANPR, xxPICGUM, c197)
                .fpS.Cells(i - 1, .pos(c198, True)).Text = TRG(curQTY1(i), xxPICEA, c199)
                .fpS.Cells(i - 1, .pos(c200, True)).Text = TRG(curQTY2(i), xxPICEA, c201)
            Next

            Cursor.Current = Cursors.Arrow


            .MinimizeBox = False
            ' The form is shown modally, so the function returns only after it is closed.
            .ShowDialog()
        End With

    End Function

End Module
