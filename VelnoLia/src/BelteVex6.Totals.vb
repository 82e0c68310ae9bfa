' Aggregates sales or purchase lines into a product-by-period grid on SWprint, or hands the
' customer-by-period case to SW1INSRT. 집계중 first builds the period labels arrDATE for the monthly,
' daily or yearly mode. It then reads customers (datas1), products (datas2) and one SW04 table per
' year from YY1 to YY2 into dataSW1, and sets the progress maximum. Next it lays out one row per
' permitted product, adds each matching line into a period cell and the row totals, marks touched
' rows with OK and compacts the rest away. Optional header trimming, name grouping, ranking,
' totals and column removal follow. SW1INSRT relies on arrDATE, nLdd, the three tables, nSW16 and
' nSW17 being set here first.
Partial Public Class BelteVex6
    Inherits System.Windows.Forms.Form

    Private xSW12 As String
    ''' <summary>
    ''' Progress counter, measured against PBar1.Maximum; it is set to 0 before aggregation and
    ''' raised once per processed row, both here and in SW1INSRT.
    ''' </summary>
    Private nSW17 As Integer
    ''' <summary>
    ''' Set True only at the end of a run that produced rows.
    ''' </summary>
    Private No_PRINT As Boolean

    Private date1 As String
    Private date2 As String
    Private YY1 As Integer
    Private YY2 As Integer
    ''' <summary>
    ''' Period labels; each becomes one grid field, and detail lines find their period by matching
    ''' the first nLdd characters of SW08 against them. Nothing here clears it before labels are
    ''' appended.
    ''' </summary>
    Private arrDATE() As String
    Private PartTitleStr As String
    ''' <summary>
    ''' Length of the SW08 prefix matched against arrDATE: 5 monthly, 8 daily, 2 yearly.
    ''' </summary>
    Private nLdd As Integer
    Private nLyy As Integer
    Private nLmm As Integer
    Private LdateStr As String
    ''' <summary>
    ''' dataSW1 collects the detail lines of every year; datas2 holds the products in range and
    ''' datas1 the customers in range.
    ''' </summary>
    Private dataSW1 As DataTable
    Private datas2 As DataTable
    Private datas1 As DataTable
    ''' <summary>
    ''' Start, end and order text from NTXSEL, spliced into the customer query.
    ''' </summary>
    Private xSW02start As String
    Private xSW02end As String
    Private xSW02 As String

    ''' <summary>
    ''' The same from NTXITEM for products; xSJcode3 takes its fourth entry for the subtitle.
    ''' </summary>
    Private xSW03start As String
    Private xSW03end As String
    Private xSW03 As String

    Private xSJcode3 As String

    Private NTXstr() As String

    Private SWprint As frmPRINT
    ''' <summary>
    ''' Number picture for quantities; amounts use xxPICGUM.
    ''' </summary>
    Private nSW16 As String

    Private Sub 집계중()
        Dim LsJOIN As String
        Dim SqlStr As String

        Dim cnnF As System.Data.OleDb.OleDbConnection

        Dim adapter1 As System.Data.OleDb.OleDbDataAdapter
        Dim i As Integer
        Dim y As Integer
        Dim shop As Integer
        Dim code As Integer
        Dim n As Integer
        Dim SW13 As Integer
        Dim xx1 As String
        Dim xx8 As Decimal
        Dim xxSO As Integer
        Dim xx5 As Decimal
        Dim xx6 As Decimal
        Dim xxGF As Integer
        Dim upp As Integer
        Dim col As Integer
        Dim row As DataRow
        Dim work1 As Decimal
        Dim work2 As Decimal
        Dim work3 As Decimal
        Dim work4 As Decimal

        Dim row2 As Integer
        Dim workDATE As Date
        Dim xx24() As Integer



        With Me

            ' Monthly labels run from date1's month onward and are compared as text with date2's
            ' first five characters; the month wraps to 1 as the year steps up.
            If rd월별.Checked Then
                date1 = FIRSTDAY(date1)
                date2 = ENDDAY(date2)

                nLyy = nYY4(date1)
                nLmm = CInt(Val(SUBS(date1, 4, 2)))
                Do
                    LdateStr = cYY4(nLyy) & "." & STRZERO(nLmm, 2)
                    If LdateStr > drLEFT(date2, 5) Then Exit Do
                    arrStrADD(arrDATE, LdateStr)
                    nLmm += 1
                    If nLmm > 12 Then
                        nLyy += 1
                        nLmm = 1
                    End If
                Loop

                nLdd = 5

                PartTitleStr = "월별 "

                If tb월별제목.Text.Trim = "" Then
                    SWprint.Text = "월별 " & xSW12 & " 매출현황"
                Else
                    SWprint.Text = tb월별제목.Text.Trim
                End If

            ElseIf rd일별.Checked Then
                ' Daily labels start at dt1 and stop only when the year passes date2's year, so
                ' they run to the end of that year.
                workDATE = dt1.Value

                Do
                    mDate = DTOC(workDATE, False, 0)
                    If YEAR4(mDate) > YEAR4(date2) Then Exit Do
                    arrStrADD(arrDATE, mDate)
                    workDATE = workDATE.AddDays(1)
                Loop

                nLdd = 8

                PartTitleStr = "일별 "

                If tb일별제목.Text.Trim = "" Then
                    SWprint.Text = "일별 " & xSW12 & " 매출현황"
                Else
                    SWprint.Text = tb일별제목.Text.Trim
                End If

            ElseIf rd연별.Checked Then
                date1 = FIRSTDAY(date1)
                date2 = ENDDAY(date2)

                ' Yearly labels are cYY of each year from YY1 to YY2; date1 and date2 are widened
                ' above for the line query.
                For y = YY1 To YY2
                    arrStrADD(arrDATE, cYY(y))
                Next y

                nLdd = 2

                PartTitleStr = "연별 "

                If tb연별제목.Text.Trim = "" Then
                    SWprint.Text = "년도별 " & xSW12 & " 매출현황"
                Else
                    SWprint.Text = tb연별제목.Text.Trim
                End If
            End If


            ' An empty label list stops with a message before any query runs.
            If arrDATE.Length = 0 Then
                Me.Cursor = Cursors.Arrow
                Call F화면(False)
                SIGN("저장된 자료가 없습니다", 2, "알림", True, False, True)
                Exit Sub
            End If

            ' The title range comes from YEAR4 of the first and last labels.
            PartTitleStr = PartTitleStr & YEAR4(arrDATE(0)) & "~" & YEAR4(arrDATE(arrDATE.GetUpperBound(0)))

            ' Returns start, end and order text for customers from the sort combo and range boxes;
            ' the sort index is passed one-based.
            NTXstr = NTXSEL("거래처번호", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)

            xSW02start = NTXstr(0)
            xSW02end = NTXstr(1)
            xSW02 = NTXstr(2)

            NTXstr = NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)

            xSW03start = NTXstr(0)
            xSW03end = NTXstr(1)
            xSW03 = NTXstr(2)
            xSJcode3 = NTXstr(3)

            SWprint.SubTitle = New String() {PartTitleStr & vbCrLf & "금액기준 : " & StrIF(rd판매수량.Checked, "수량", "금액"), "거래처 : " & P정렬범위(xSW02, tb거래처시작범위.Text, tb거래처끝범위.Text, False, False), "품목 : " & P정렬범위(xSJcode3, tb품목시작범위.Text, tb품목끝범위.Text, False, True)}

            ' The connection stays open across both lookups and the yearly loop; a failure in the
            ' first two lookups closes it and rethrows.
            cnnF = New System.Data.OleDb.OleDbConnection(ConnStr)
            cnnF.Open()
            Try
            LsJOIN = "SELECT SW02,Middle(거래처명,1,2) as 거래처명 FROM SW02 where SW02>=" & xSW02start & " and SW02<=" & xSW02end

            adapter1 = New System.Data.OleDb.OleDbDataAdapter(LsJOIN, cnnF)

            datas1 = New DataTable
            adapter1.Fill(datas1)

            SqlStr = "SELECT * FROM SW03 where SW03>=" & xSW03start & " and SW03<=" & xSW03end & " order by " & xSW03

            adapter1 = New System.Data.OleDb.OleDbDataAdapter(SqlStr, cnnF)

            datas2 = New DataTable

            adapter1.Fill(datas2)
            Catch
                cnnF.Close()
                Throw
            End Try

            dataSW1 = New DataTable

            ' Each year reads its own SW04 table named by cYY(y), and all of them fill the same
            ' dataSW1. Sales keep lines with SW17 >= 0 and the other mode keeps SW17 <= 0, both
            ' limited to SW05 from date1 to date2. A failing year closes the connection, resets
            ' the screen, shows the error and ends the run.
            For y = YY1 To YY2
                If rd매출.Checked Then
                    LsJOIN = "SELECT A.SW02,A.SW03,A.SW05,A.SW08,A.SW16,A.SW19,A.SW20,A.SW21,SW01.제품관리코드, SW01.제품명,  SW01.제품구격,A.SW13,A.SW17 FROM SW04" & cYY(y) _
                   & " AS A LEFT JOIN SW01 ON A.SW03 = SW01.제품코드 where A.SW17>=0  and A.SW05>='" & date1 & "' and A.SW05<='" & date2 & "'"
                Else
                    LsJOIN = "SELECT A.SW02,A.SW03,A.SW05,A.SW08,A.SW16,A.SW19,A.SW20,A.SW21,SW01.제품관리코드, SW01.제품명,  SW01.제품구격,A.SW13,A.SW17 FROM SW04" & cYY(y) _
                   & " AS A LEFT JOIN SW01 ON A.SW03 = SW01.제품코드 where A.SW17<=0  and A.SW05>='" & date1 & "' and A.SW05<='" & date2 & "'"
                End If

                adapter1 = New System.Data.OleDb.OleDbDataAdapter(LsJOIN, cnnF)
                Try
                    adapter1.Fill(dataSW1)
                Catch ex As Exception
                    cnnF.Close()
                    Call F화면(False)
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Next y

            cnnF.Close()

            Me.Cursor = Cursors.Arrow

            nSW17 = 0
            ' The maximum matches the increments to come. In customer mode SW1INSRT adds one per
            ' datas2 row, one per datas1 row, one per dataSW1 row and one per grid row during
            ' compaction. Otherwise each datas2 row adds two: one on load and one in compaction,
            ' or two at once when skipped.
            If rd거래처.Checked Then
                i = datas1.Rows.Count * 2 + datas2.Rows.Count + dataSW1.Rows.Count
                PBar1.Maximum = i
            Else
                i = datas1.Rows.Count + datas2.Rows.Count * 2 + dataSW1.Rows.Count
                PBar1.Maximum = i
            End If


            SWprint.Title = SWprint.Text


            SWprint.c환경폭디폴트 = "1:" & REPL("^", 100)

            SWprint.c환경폰트디폴트 = ASPACE("", 20) & "돋움체,9"

            '그리드의 COLUMN 수를 정해준다.
            SWprint.spFIELD = New String(7 + arrDATE.Length, 2) {}

            ' Customer mode defers to SW1INSRT, which redefines spFIELD itself.
            If rd거래처.Checked Then
                SW1INSRT()
                Return
            Else
                SWprint.spFIELD(0, 0) = "제조처"
                SWprint.spFIELD(1, 0) = "코드"
                SWprint.spFIELD(2, 0) = "제품명"
                SWprint.spFIELD(3, 0) = "규격"
                SWprint.spFIELD(4, 0) = "수량"
                SWprint.spFIELD(5, 0) = "금액"
            End If


            ' The six fixed fields carry only a label.
            For y = 0 To 5
                For n = 1 To 2
                    SWprint.spFIELD(y, n) = ""
                Next n
            Next y

            ' Period fields start at 6. With three labels, the periods are fields 6 to 8, 합계 is 9
            ' and the other measure is 10, matching the array bound 7 + 3.
            For y = 0 To arrDATE.Length - 1
                SWprint.spFIELD(y + 6, 0) = arrDATE(y)
                SWprint.spFIELD(y + 6, 1) = StrIF(rd판매수량.Checked, nSW16, xxPICGUM)
                SWprint.spFIELD(y + 6, 2) = "R"
            Next y
            SWprint.spFIELD(6 + arrDATE.Length, 0) = "합계"
            SWprint.spFIELD(6 + arrDATE.Length, 1) = StrIF(rd판매수량.Checked, nSW16, xxPICGUM)
            SWprint.spFIELD(6 + arrDATE.Length, 2) = "R"

            SWprint.spFIELD(7 + arrDATE.Length, 0) = StrIF(rd판매수량.Checked, "판매수량", "판매금액")
            SWprint.spFIELD(7 + arrDATE.Length, 1) = xxPICGUM
            SWprint.spFIELD(7 + arrDATE.Length, 2) = "R"




            Dim spEXTEND(2, 1) As String

            spEXTEND(0, 0) = "거래처코드"
            spEXTEND(0, 1) = ""
            spEXTEND(1, 0) = "거래처명"
            spEXTEND(1, 1) = "Middle(거래처명,1,2)"
            spEXTEND(2, 0) = "거래처금액"
            spEXTEND(2, 1) = ""
            SWprint.spEXTEND = spEXTEND

            SWprint.fp정의(True, True)



            ReDim xx24(-1)

            ' xx24 holds the customer codes in range; a detail line counts only if its customer
            ' appears here.
            For i = 0 To datas1.Rows.Count - 1
                row = datas1.Rows(i)
                AADD(xx24, CInt(row.Item("SW02")))
                row = Nothing
            Next i

            If xx24.Length = 0 Then
                Me.Cursor = Cursors.Arrow
                SIGN("매출처가 없습니다", 2, "알림", True, False, True)
                Exit Sub
            End If
            ' Sized for every product, then filled from the top with permitted products only and
            ' trimmed to row2 + 1.
            SWprint.fpS.RowCount = 0
            SWprint.fpS.RowCount = datas2.Rows.Count

            row2 = -1
            For shop = 0 To datas2.Rows.Count - 1
                row = datas2.Rows(shop)
                ' Skipped products add 2 to the counter, the same total a loaded product gets
                ' across load and compaction.
                If PART_FOUND(CInt(row.Item("SW02")), CInt(row.Item("SW03"))) Then
                    nSW17 += 1
                    row2 += 1

                    ' The 거래처 column holds the product code SW03; the line lookups below search
                    ' it.
                    SWprint.fpS.Cells(row2, SWprint.pos("거래처", True)).Value = row.Item("SW03")
                    If ck관리코드출력.Checked Then
                        SWprint.fpS.Cells(row2, SWprint.pos("관리코드", True)).Text = CStr(row.Item("제품관리코드"))
                    Else
                        SWprint.fpS.Cells(row2, SWprint.pos("코드", True)).Text = CStr(row.Item("SW03"))
                    End If

                    SWprint.fpS.Cells(row2, SWprint.pos("제품명", True)).Text = NullToStr(row.Item("제품명"))
                    SWprint.fpS.Cells(row2, SWprint.pos("규격", True)).Text = CStr(row.Item("제품구격"))
                    ' The product table's SW20 and SW21 are the starting values of 수량 and 금액, and
                    ' the sums below add onto them.
                    SWprint.fpS.Cells(row2, SWprint.pos("수량", True)).Text = CStr(row.Item("SW20"))
                    SWprint.fpS.Cells(row2, SWprint.pos("금액", True)).Text = CStr(row.Item("SW21"))

                Else
                    nSW17 += 2
                End If
                row = Nothing
            Next shop

            SWprint.fpS.RowCount = row2 + 1
            '합산된 행수가 0이면
            If SWprint.fpS.RowCount = 0 Then
                Me.Cursor = Cursors.Arrow

                Call F화면(False)
                SIGN("합산된 자료가 없습니다", 2, "알림", True, False, True)
                Exit Sub
            End If

            For y = 0 To dataSW1.Rows.Count - 1
                nSW17 += 1
                row = dataSW1.Rows(y)
                upp = CInt(row.Item("SW17"))
                code = CInt(row.Item("SW03"))
                shop = CInt(row.Item("SW02"))
                SW13 = CInt(row.Item("SW13"))

                ' The row is found by product code. The customer is found by SW13 when SW17 is 19,
                ' 22 or 23 without 지점순위, and by SW02 otherwise; both must be found.
                row2 = FnumSCAN(SWprint.fp, code, SWprint.pos("거래처", True))

                If (upp = 19 Or upp = 22 Or upp = 23) And ck지점순위.Checked = False Then
                    xxSO = ASCAN(xx24, SW13)
                Else
                    xxSO = ASCAN(xx24, shop)
                End If


                If row2 > -1 AndAlso xxSO > -1 Then
                    xx1 = CStr(row.Item("SW08"))

                    xx8 = CDec(row.Item("SW20"))
                    '수량

                    xx5 = CDec(row.Item("SW21"))
                    '판매금액

                    xx6 = CDec(row.Item("SW19"))
                    'VAT포함구분
                    '0:별도
                    '1:포함

                    '1.날짜별 컬럼값을 찾는다.
                    xxGF = StrASCAN(arrDATE, drLEFT(xx1, nLdd))

                    ' A line whose SW08 prefix matches no label is dropped. In daily mode, a line
                    ' whose SW08 starts with the same eight characters as a label lands in that
                    ' day's column.
                    If xxGF > -1 Then

                        work3 = CDec(drVAL(SWprint.fpS.Cells(row2, SWprint.pos(arrDATE(xxGF), True)).Text, True))
                        work4 = CDec(drVAL(SWprint.fpS.Cells(row2, SWprint.pos("수량", True)).Text, True))

                        ' Quantity mode adds SW20 to the period cell and to 수량, and the PANVAT
                        ' amount to 금액. Amount mode adds the PANVAT amount to the period and to
                        ' 수량, and SW20 to 판매수량. work1 and work2 are each read only in their own
                        ' branch, so the writes below use fresh values.
                        If rd판매수량.Checked Then
                            work3 = work3 + xx8
                            work4 = work4 + xx8
                            work2 = CDec(drVAL(SWprint.fpS.Cells(row2, SWprint.pos("금액", True)).Text, True))

                            work2 += PANVAT(xx5, xx6)
                        Else
                            work3 = work3 + PANVAT(xx5, xx6)
                            work4 = work4 + PANVAT(xx5, xx6)
                            work1 = CDec(drVAL(SWprint.fpS.Cells(row2, SWprint.pos("판매수량", True)).Text, True))
                            work1 = work1 + xx8
                        End If
                        If rd판매수량.Checked Then
                            SWprint.fpS.Cells(row2, SWprint.pos(arrDATE(xxGF), True)).Value = SWprint.f숫자소트변환(work3, nSW16)

                            SWprint.fpS.Cells(row2, SWprint.pos("수량", True)).Value = SWprint.f숫자소트변환(work4, nSW16)

                            SWprint.fpS.Cells(row2, SWprint.pos("금액", True)).Value = SWprint.f숫자소트변환(work2, xxPICGUM)
                        Else
                            SWprint.fpS.Cells(row2, SWprint.pos(arrDATE(xxGF), True)).Value = SWprint.f숫자소트변환(work3, xxPICGUM)

                            SWprint.fpS.Cells(row2, SWprint.pos("수량", True)).Value = SWprint.f숫자소트변환(work4, xxPICGUM)

                            SWprint.fpS.Cells(row2, SWprint.pos("판매수량", True)).Value = SWprint.f숫자소트변환(work1, xxPICGUM)
                        End If


                        ' 숫자금액 keeps the raw row total for the ranking sort; OK in 거래처번호 marks the
                        ' row as filled for compaction.
                        SWprint.fpS.Cells(row2, SWprint.pos("숫자금액", True)).Value = work4

                        SWprint.fpS.Cells(row2, SWprint.pos("거래처번호", True)).Text = "OK"

                    End If
                End If
                row = Nothing
            Next y

            ' Compacts in order: if only rows 0 and 2 are marked, row 2 is copied into row 1 and
            ' the count becomes 2.
            row2 = -1

            For y = 0 To SWprint.fpS.RowCount - 1
                nSW17 += 1
                If SWprint.fpS.Cells(y, SWprint.pos("거래처번호", True)).Text = "OK" Then
                    row2 = row2 + 1
                    If row2 <> y Then
                        For col = 0 To SWprint.fpS.ColumnCount - 1
                            SWprint.fpS.Cells(row2, col).Value = SWprint.fpS.Cells(y, col).Value
                        Next col
                    End If
                End If

            Next y

            SWprint.fpS.RowCount = row2 + 1

            '합산된 행수가 0이면
            If SWprint.fpS.RowCount = 0 Then
                Me.Cursor = Cursors.Arrow
                Call F화면(False)
                SIGN("합산된 자료가 없습니다", 2, "알림", True, False, True)
                Exit Sub
            End If

            If rd일별.Checked Then
                ' Headers from 6 through 6 + arrDATE.Length are cut to their last two characters;
                ' this range also takes in 합계.
                For upp = 6 To 6 + arrDATE.Length
                    SWprint.fpS.ColumnHeader.Cells(0, upp).Text = drRIGHT(SWprint.fpS.ColumnHeader.Cells(0, upp).Text, 2)
                Next upp

            End If

            If ck품명집계.Checked Then
                ' Groups rows by product name, keyed on the 거래처 column.
                SWprint.P집계변환(SWprint.pos("제품명", True), SWprint.pos("거래처", True))
            End If

            If ck순위처리.Checked Then

                Dim xxDR(2) As FarPoint.Win.Spread.SortInfo

                ' Sorts 거래처 descending, then 숫자금액 and 수량 ascending; 순위 is then numbered 1..n as
                ' five-wide text.
                xxDR(0) = New FarPoint.Win.Spread.SortInfo(SWprint.pos("거래처", True), False, Comparer.Default)
                xxDR(1) = New FarPoint.Win.Spread.SortInfo(SWprint.pos("숫자금액", True), True, Comparer.Default)
                xxDR(2) = New FarPoint.Win.Spread.SortInfo(SWprint.pos("수량", True), True, Comparer.Default)

                SWprint.converter정렬(xxDR)

                For i = 0 To SWprint.fpS.RowCount - 1

                    SWprint.fpS.Cells(i, SWprint.pos("순위", True)).Text = drSTR(i + 1, 5)

                Next i
            End If

            ' Totals are added before any column is removed.
            SWprint.P합계표시(False, False, "합계", 0, False, 1, False)

            ' Without ranking and code display, columns 0 and 1 go; without ranking only 0 goes;
            ' without code display only 1 goes. The branches exclude each other, so one removal
            ' never shifts another's index.
            If ck순위처리.Checked = False And ck코드표시.Checked = False Then
                SWprint.fpS.Columns(0, 1).Remove()

            ElseIf ck순위처리.Checked = False Then
                SWprint.fpS.Columns(0).Remove()

            ElseIf ck코드표시.Checked = False Then
                SWprint.fpS.Columns(1).Remove()

            End If

            No_PRINT = True

        End With
    End Sub
End Class
