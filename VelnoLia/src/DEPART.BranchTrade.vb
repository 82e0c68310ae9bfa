Partial Public Class DEPART
    Inherits System.Windows.Forms.Form

    Private nProgBarCnt As Integer

    ''' <summary>
    ''' Becomes True only when F스레드지점거래현황 runs to its end. The permission check and both query error
    ''' handlers leave it unchanged.
    ''' </summary>
    Private bPrinted As Boolean
    ''' <summary>
    ''' A new table is made on each run, and every pass of the year loop fills it again. It backs
    ''' both dvDate and dv품명.
    ''' </summary>
    Private tblDeptMsg As DataTable

    ''' <summary>
    ''' The codes are joined with commas and placed into the IN clauses of two queries. For example,
    ''' {1,4,9} becomes "1,4,9".
    ''' </summary>
    Private p거래항목 As Integer()

    Private d1 As String
    Private d2 As String

    ''' <summary>
    ''' These are inclusive bounds for the year loop, which runs Yr2 - Yr1 + 1 times. If Yr2 is less
    ''' than Yr1, the loop does not run at all.
    ''' </summary>
    Private Yr1 As Integer
    Private Yr2 As Integer

    Private eFP_Renamed As frmPRINT

    Private is지점 As C지점고정

    ''' <summary>
    ''' dvCustom covers the rows for the year selected by d1, dv품명 covers the rows gathered by the
    ''' year loop, and dvDate drives the accumulation loop.
    ''' </summary>
    Private dvCustom As DataView
    Private dv품명 As DataView
    Private dvDate As DataView


    ''' <summary>
    ''' Checks permission and defines the sheet columns, then makes one row per supplier. It loads
    ''' the year rows and the range rows, and takes each row's opening and closing balances from
    ''' CUSTJAN_DATE_DV. It adds amounts into a grid by WH_GB code, writes formatted text into the
    ''' cells and, unless the branch is fixed, calls the totals setting.
    ''' </summary>
    Public Sub F스레드지점거래현황()
        ' Without grant 1904 the method returns before touching the preview form.
        If Not CheckGrant(1904) Then Exit Sub



        eFP_Renamed.Text = Me.Text

        eFP_Renamed.Title = eFP_Renamed.Text
        ' The single subtitle line joins the four-digit years of d1 and d2.
        eFP_Renamed.SubTitle = New String(0) {YEAR4(d1) & "년 " & YEAR4(d2)}

        ' Ten columns, each with three strings: a caption, a format (config.xxPICGUM on the amount
        ' columns) and an empty third value. The captions are later passed to pos to look up
        ' column indexes.
        eFP_Renamed.spFIELD = New String(9, 2) {}

        eFP_Renamed.spFIELD(0, 0) = "거래처"
        eFP_Renamed.spFIELD(0, 1) = ""
        eFP_Renamed.spFIELD(0, 2) = ""

        eFP_Renamed.spFIELD(1, 0) = "비품"
        eFP_Renamed.spFIELD(1, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(1, 2) = ""

        eFP_Renamed.spFIELD(2, 0) = "유리제품"
        eFP_Renamed.spFIELD(2, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(2, 2) = ""

        eFP_Renamed.spFIELD(3, 0) = "붕대"
        eFP_Renamed.spFIELD(3, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(3, 2) = ""

        eFP_Renamed.spFIELD(4, 0) = "주사약"
        eFP_Renamed.spFIELD(4, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(4, 2) = ""

        eFP_Renamed.spFIELD(5, 0) = "봉합제"
        eFP_Renamed.spFIELD(5, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(5, 2) = ""

        eFP_Renamed.spFIELD(6, 0) = "기타소모품"
        eFP_Renamed.spFIELD(6, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(6, 2) = ""

        eFP_Renamed.spFIELD(7, 0) = "행정용품"
        eFP_Renamed.spFIELD(7, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(7, 2) = ""

        eFP_Renamed.spFIELD(8, 0) = "간식"
        eFP_Renamed.spFIELD(8, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(8, 2) = ""


        eFP_Renamed.spFIELD(9, 0) = "합계"
        eFP_Renamed.spFIELD(9, 1) = config.xxPICGUM
        eFP_Renamed.spFIELD(9, 2) = ""

        eFP_Renamed.spEXTEND = New String(0, 1) {}
        eFP_Renamed.spEXTEND(0, 0) = "품명별합"
        eFP_Renamed.spEXTEND(0, 1) = "5 6 7 8 9 10"

        ' Called only after spFIELD and spEXTEND have been assigned.
        eFP_Renamed.fp정의(True, True)

        Dim cnt As OleDb.OleDbConnection
        ' One connection serves every query. It is closed on each error path and after the year
        ' loop.
        cnt = New OleDb.OleDbConnection(config.ConnStr)
        cnt.Open()

        Dim sHang As String
        sHang = ""
        For n As Integer = 0 To p거래항목.Length - 1
            sHang = sHang & p거래항목(n) & ","
        Next
        ' The loop leaves a trailing comma, so SUBS is given a length one character shorter than
        ' the string.
        sHang = SUBS(sHang, 1, sHang.Length - 1)

        Dim sSql As String

        Dim i As Integer
        Dim r1 As ArrayList, r2 As ArrayList
        Dim r3 As ArrayList


        Dim Adapter As OleDb.OleDbDataAdapter
        Dim Table As DataTable

        r1 = New ArrayList()
        r2 = New ArrayList()
        r3 = New ArrayList()

        ' Returns one row per distinct CUST, VAT and whName, with cName cut to 20 characters. The
        ' ORDER BY fixes the order of the sheet rows.
        sSql = " SELECT CUST,VAT,whName, cName =LEFT(MAX(cNAME),20)" & _
            " FROM VIEW_DEPART" & _
            " WHERE whCls in (" & sHang & ")" & _
            " GROUP BY CUST, VAT, whName " & _
            " Order by VAT,whName,CUST"

        Adapter = New OleDb.OleDbDataAdapter(sSql, cnt)
        Table = New DataTable()
        Try
            Adapter.Fill(Table)
        Catch
            cnt.Close()
            Throw
        End Try

        ' Setting RowCount to zero first clears the rows from any earlier run before the new count
        ' is applied.
        eFP_Renamed.fpS.RowCount = 0
        eFP_Renamed.fpS.RowCount = Table.Rows.Count
        For i = 0 To Table.Rows.Count - 1
            Dim row As DataRow
            row = Table.Rows(i)
            ' The cell's Value keeps the CUST code, while its Text shows whName, or cName when
            ' whName is blank or only spaces.
            eFP_Renamed.fpS.Cells(i, eFP_Renamed.pos("거래처", True)).Value = row("CUST")
            If NullToStr(row("whName")).Trim().Length > 0 Then
                eFP_Renamed.fpS.Cells(i, eFP_Renamed.pos("거래처", True)).Text = row("whName")
            Else
                eFP_Renamed.fpS.Cells(i, eFP_Renamed.pos("거래처", True)).Text = row("cName")
            End If
            ' r1 keeps the codes in sheet-row order, so r1.IndexOf(code) gives the sheet row for
            ' that code.
            r1.Add(row("CUST"))
            row = Nothing
        Next
        ' VB array bounds are inclusive, so the grid has one spare row and one spare column. It is
        ' indexed by sheet row and by the column number that pos returns.
        Dim v(Table.Rows.Count, eFP_Renamed.fpS.ColumnCount) As Decimal
        Dim ID1 As DataTable

        ' The year parameter is the first two characters of d1, taken by drLEFT.
        sSql = "SELECT gc=CONVERT(CHAR,CUST)" & _
                ",wf,w품명GUBN,WH_GB" & _
                ",G입고금액=CONVERT(decimal,WON)" & _
                ",G수량=CONVERT(decimal,DANG)" & _
                ",G판매금액=CONVERT(decimal,0)" & _
                ",G판매수량=CONVERT(decimal,0)" & _
                " FROM VIEW_DEPART WHERE" & _
                " YY = ?" & _
                " AND (WF IN (1,2,3,4,9))" & _
                " AND WH_CLS  IN (" & sHang & ")"


        Adapter = New OleDb.OleDbDataAdapter(sSql, cnt)
        Adapter.SelectCommand.Parameters.AddWithValue("?", drLEFT(d1, 2))
        ID1 = New DataTable()
        ' If the fill fails, the method closes the connection, calls F파일처리스레드(False), restores the
        ' arrow cursor, shows the error text and leaves.
        Try
            Adapter.Fill(ID1)
        Catch ex As Exception
            cnt.Close()
            F파일처리스레드(False)
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        dvCustom = New DataView(ID1)
        dvCustom.RowStateFilter = DataViewRowState.CurrentRows
        dvCustom.Sort = "gc,wH_GB"

        tblDeptMsg = New DataTable()

        For i = Yr1 To Yr2

            ' On each pass the month column is named after cYY(i), and the new rows are appended
            ' to tblDeptMsg.
            sSql = " SELECT Month" & cYY(i) & "=CONVERT(INT,SUBSTRING(YYYYMM,5,2))" & _
                    ",gc=CONVERT(CHAR,CUST)" & _
                    ",wf,w품명코드,w품명GUBN,WH_GB" & _
                    ",G입고금액=CONVERT(decimal,WON)" & _
                    ",G수량=CONVERT(decimal,DANG)" & _
                    ",G판매금액=CONVERT(decimal,0)" & _
                    ",G판매수량=CONVERT(decimal,0)" & _
                    " FROM VIEW_DEPART WHERE " & _
                    " YYYYMM BETWEEN ? AND ?" & _
                    " AND (WF IN (1,2,3,4,9))" & _
                    " ORDER BY YYMMDD "

            Adapter = New OleDb.OleDbDataAdapter(sSql, cnt)
            Adapter.SelectCommand.Parameters.AddWithValue("?", drLEFT(d1, 5))
            Adapter.SelectCommand.Parameters.AddWithValue("?", d2)

            Try
                Adapter.Fill(tblDeptMsg)
            Catch ex As Exception
                cnt.Close()
                F파일처리스레드(False)
                Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
        Next
        cnt.Close()

        dvDate = New DataView(tblDeptMsg)
        dvDate.RowStateFilter = DataViewRowState.CurrentRows

        Me.dvDate.RowFilter = "CUST=" & d1 & " AND w품명코드='" & d2 & "'"

        dv품명 = New DataView(tblDeptMsg)
        dv품명.RowStateFilter = DataViewRowState.CurrentRows
        dv품명.Sort = "gc,WH_GB"


        Dim nDt As Integer

        Dim TGB As Integer
        Dim M1, M2  As Integer
        Dim AMT, SAMT As Decimal


        ' r2 is built from d1 with the final flag True, and r3 from d2 with False. Each list gives
        ' one value per code in r1, and both are read below by sheet-row index.
        r2 = CUSTJAN_DATE_DV(dv품명, dvCustom, d1, r1, -1, Nothing, Nothing, True)
        r3 = CUSTJAN_DATE_DV(dv품명, dvCustom, d2, r1, -1, Nothing, Nothing, False)

        ' The bar's maximum equals the number of rows that pass the dvDate filter, and nProgBarCnt
        ' grows by one for each of those rows.
        PBar1.Maximum = dvDate.Count

        For i = 0 To dvDate.Count - 1
            nProgBarCnt = nProgBarCnt + 1
            With dvDate(i)
                TGB = .Item("WH_GB")
                M1 = .Item("Month1")
                M2 = .Item("Month2")
                AMT = .Item("G입고금액")
                SAMT = .Item("G판매금액")
            End With

            ' The WH_GB code picks the category column that receives the amount. Codes 5 and 11 go
            ' to 비품, 17 to 유리제품, 18 to 붕대, 19 to 주사약 and 26 to 봉합제; any other code is ignored. A
            ' row whose code is not in r1 is skipped.
            Select Case TGB
                Case 5, 11
                    nDt = r1.IndexOf(M1)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("비품", True)) += AMT
                    End If

                Case 17
                    nDt = r1.IndexOf(M1)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("유리제품", True)) += AMT
                    End If

                Case 18
                    nDt = r1.IndexOf(M1)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("붕대", True)) += AMT
                    End If

                Case 19
                    nDt = r1.IndexOf(M1)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("주사약", True)) += AMT
                    End If

                Case 26
                    nDt = r1.IndexOf(M1)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("봉합제", True)) += AMT
                    End If

                    ' For code 26 the amount is also added for the Month2 match. If Month1 and
                    ' Month2 both map to row 2, an amount of 100 adds 200 to that row.
                    nDt = r1.IndexOf(M2)
                    If nDt > -1 Then
                        v(nDt, eFP_Renamed.pos("봉합제", True)) += AMT
                    End If

            End Select
        Next

        Dim Subt As Decimal

        ' For each sheet row, the amounts in the grid are combined and written as text through
        ' TRG, using the format config.xxPICGUM and "@".
        For nDt = 0 To eFP_Renamed.fpS.RowCount - 1
            Subt = v(nDt, eFP_Renamed.pos("비품", True)) _
                    + v(nDt, eFP_Renamed.pos("유리제품", True)) + v(nDt, eFP_Renamed.pos("붕대", True)) + v(nDt, eFP_Renamed.pos("주사약", True)) _
                    + v(nDt, eFP_Renamed.pos("봉합제", True)) + v(nDt, eFP_Renamed.pos("기타소모품", True)) + v(nDt, eFP_Renamed.pos("행정용품", True)) + v(nDt, eFP_Renamed.pos("간식", True))

            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("비품", True)).Text = TRG(v(nDt, eFP_Renamed.pos("비품", True)), config.xxPICGUM, "@")
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("유리제품", True)).Text = TRG(v(nDt, eFP_Renamed.pos("유리제품", True)), config.xxPICGUM, "@")
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("붕대", True)).Text = TRG(v(nDt, eFP_Renamed.pos("붕대", True)), config.xxPICGUM, "@")
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("주사약", True)).Text = TRG(v(nDt, eFP_Renamed.pos("주사약", True)), config.xxPICGUM, "@")
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("봉합제", True)).Text = TRG(v(nDt, eFP_Renamed.pos("봉합제", True)), config.xxPICGUM, "@")
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("합계", True)).Text = TRG(Subt, config.xxPICGUM, "@")

            ' The list value at this row's index is converted to Decimal before formatting.
            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("총소모품계", True)).Text = TRG(CType(r2(nDt), Decimal), config.xxPICGUM, "@")

            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("비품잔액", True)).Text = TRG(CType(r3(nDt), Decimal), config.xxPICGUM, "@")

            eFP_Renamed.fpS.Cells(nDt, eFP_Renamed.pos("판매단가", True)).Text = TRG(v(nDt, eFP_Renamed.pos("판매수량", True)), config.xxPICGUM, "@")
        Next

        ' P합계표시 is called only when is지점고정 is False.
        If Not (is지점.is지점고정) Then eFP_Renamed.P합계표시(False, False, "", 0, False, 1, False)

        ' The width default is 40 "N" characters: 20 written out and 20 made by REPL.
        eFP_Renamed.c환경폭디폴트 = "NNNNNNNNNNNNNNNNNNNN" & REPL("N", 20)
        eFP_Renamed.c환경폰트디폴트 = ASPACE("", 20) & "Y"


        bPrinted = True
    End Sub

End Class
