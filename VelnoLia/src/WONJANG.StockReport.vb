Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the filtered stock rows in ascw into printable records, then lays them out in frm출력. It
    ''' runs in two passes. The first pass screens each row, searches the yearly tables for earlier
    ''' billings and stores one Chr(21)-joined string per row in arr2. The second pass sorts those
    ''' strings, builds one column per day and merges the group cells.
    ''' </summary>
    Private Sub asgk()
        '___________________________________________________________________________________________________________
        Dim i, j, ynt, cnt, cols, coln, cc As Integer, str, strL, strSQL As String
        Dim dt년월 As Date, dayX As String, colDates() As String
        Dim bPf05, found1, found2 As Boolean
        Dim ECod, regECod, proPART, bkId, 입고처, 入, dr, dr1, dr2, dr3, br, dc As Integer, yyyymm As String
        Dim SoCust, SiCust As String, 최초, 월합 As Decimal, 전표출력, 일자, 고객, 수량 As Object
        Dim arr2 As New ArrayList, strPRINT() As String
        Dim cmd As OleDb.OleDbCommand, reader As OleDb.OleDbDataReader
        Dim ex As Exception, row As DataRowView

        ' CByte(19) and CByte(22) concatenate as plain digits, so the filter reads l고 >= 19 AND l고
        ' <= 22, both ends inclusive.
        ascw.DefaultView.RowFilter = "l고 >= " & CByte(19) & " AND l고 <= " & CByte(22) '입고처,품목,사이즈
        ' When no row passes the filter, the method exits before any connection is opened, after
        ' F작업중설정(False) and the arrow cursor are applied.
        If ascw.DefaultView.Count = 0 Then '품목없는경우
            F작업중설정(False) : Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' One connection and one command serve every row's queries. The connection is closed after
        ' the row loop.
        cn조회 = New OleDb.OleDbConnection(config.ConnStr)
        cn조회.Open() : ascf = New CDatePrice(cn조회, asak, asal)
        cmd = cn조회.CreateCommand()
        For j = 0 To ascw.DefaultView.Count - 1 'ROW
            row = ascw.DefaultView(j)
            arwk = row("dd加") : s전표 = row("品ipd")
            i순번 = row("dd代dd用") '품목코드
            i계정 = row("dd工dd程dd素") '가공사항
            ECod = row("dd收dd自dd分") '입고처
            d행수량 = row("pc本") : d행단가 = row("pc工") : arwh = row("pc運") : arwi = row("pc仲")
            i거래처A = row("proPART") '공정
            i거래처B = row("regPART")
            i사원 = row("proECod")

            入 = dt품목.DefaultView.Find(ECod)
            ' bPf05 starts true, and each following check can only turn it false. A row is kept
            ' only if it survives every gate.
            bPf05 = True
            ' When config.x사원고정 is positive and the pf05 setting reads 0, only rows whose proECod
            ' equals config.x사원고정 survive.
            If bPf05 AndAlso config.x사원고정 > 0 AndAlso util.cfg숫자("pf05", "0", "") = 0 Then
                If i사원 <> config.x사원고정 Then bPf05 = False
            End If
            ' Rows with neither proPART nor regPART pass only when is거래처전체 is set. Rows missing ECod
            ' need is품목전체, and rows missing proECod need is사원전체.
            If bPf05 AndAlso (i거래처A = 0 And i거래처B = 0) AndAlso Not is거래처전체 Then
                bPf05 = False
            End If
            If bPf05 AndAlso ECod = 0 AndAlso Not is품목전체 Then '입고처가 누락된 것
                bPf05 = False
            End If
            If bPf05 AndAlso i사원 = 0 AndAlso Not is사원전체 Then
                bPf05 = False
            End If
            ' Every lookup index is reset to -1, which is the not-found result of DataView.Find,
            ' so a previous row's hits cannot carry over.
            dr1 = -1 : 入 = -1 : dr2 = -1 : dr3 = -1 : dr = -1
            ' i계정 99 skips all lookups, so the indices stay -1. In that case the row is dropped
            ' unless is거래처전체 is set. i계정 98 looks up only proPART.
            If bPf05 AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                If i계정 <> 99 Then
                    If i계정 = 98 Then
                        dr1 = dt거래처.DefaultView.Find(i거래처A)
                    Else
                        dr1 = dt거래처.DefaultView.Find(i거래처A)
                        dr2 = dt거래처.DefaultView.Find(i거래처B)
                        dr3 = dt거래처.DefaultView.Find(i거래처C)
                    End If
                End If
                If Not is거래처전체 AndAlso dr1 = -1 AndAlso dr2 = -1 AndAlso dr3 = -1 Then bPf05 = False
            End If
            ' A nonzero proECod must exist in dt사원 unless is사원전체 is set.
            If bPf05 AndAlso i사원 > 0 Then '재단공정
                dr = dt사원.DefaultView.Find(i사원)
                If Not is사원전체 AndAlso dr = -1 Then '거래처공정 - "원단부위"
                    bPf05 = False
                End If
            End If
            ' When ECod is present in dt품목, PART_FOUND must accept it together with regECod. An
            ' ECod absent from dt품목 leaves the row kept.
            If bPf05 AndAlso ECod > 0 Then '입고처 - "입고"
                入 = dt품목.DefaultView.Find(ECod)
                If 入 > -1 Then
                    입고처 = row("regECod")
                    If Not PART_FOUND(ECod, 입고처) Then  '입고처
                        bPf05 = False
                    End If
                End If
            End If
            If bPf05 Then
                ' The gubn kind decides which columns supply the customers, slip flag, date,
                ' customer and quantity.
                If row("gubn") = config.xKIND.지외 Then
                    SiCust = row("원加工거래처") : SoCust = row("SoCust")
                    전표출력 = row("전표출력") : 일자 = row("일自") : 고객 = row("고지") : 수량 = row("수수量") : SoCust = row("단价")
                Else
                    SiCust = row("外거래처") : SoCust = row("SoCust")
                    전표출력 = row("jhch") : 일자 = row("kenv") : 고객 = row("고지") : 수량 = row("snry")
                End If

                yyyymm = row("yyyymm")
                regECod = ECod
                proPART = i거래처A
                found2 = False : found1 = False
                ' The four billing strings are cleared for each row, because later rows test them
                ' for emptiness.
                ased = "" : asee = "" : asef = "" : aseg = ""
                ' Years are searched from the row's year down to config.svSTARTYEAR. Each year's
                ' table name comes from cYY(ynt).
                For ynt = util.nYYYY(yyyymm) To config.svSTARTYEAR Step -1

                    strSQL = "SELECT FIRST, 自免, bkId, Max(最終勘定EY) AS mKEY FROM " & cYY(ynt) & "WONIN_BALJU "
                    ' The query groups by FIRST, 自免 and bkId and keeps the largest 最終勘定EY per
                    ' group. It returns only records for this supplier whose 自免 is not after the
                    ' row's month, passed as the positional OleDb parameter.
                    cmd.CommandText = strSQL & "WHERE 併 = " & regECod & " AND 自免 <= ? " & "GROUP BY FIRST, 自免, bkId"
                    cmd.Parameters.Clear() : cmd.Parameters.AddWithValue("?", yyyymm)
                    Try
                        reader = cmd.ExecuteReader()

                    Do While reader.Read
                        ' Records with a blank 自免 are skipped before any field is read.
                        str = reader("自免") : If str.Trim.Length <= 0 Then Continue Do
                        cnt = reader("FIRST") : bkId = reader("bkId") : 월합 = reader("mKEY")
                        ' found2 changes only after a year's reader finishes. Within one year,
                        ' every matching record with FIRST 1, 3 or 14 overwrites ased, so the last
                        ' one read wins.
                        If Not found2 And bkId = proPART And util.ASCAN(New Integer() {1, 3, 14}, cnt) > -1 Then
                            ased = str & "(자免:" & KSTR2(cnt, 0) & ")-" & TRA(월합, config.xxPICPR, ")")
                        End If
                        ' This branch takes only records strictly before the row's month with
                        ' FIRST 2 or 4.
                        If Not found1 And str < yyyymm And util.ASCAN(New Integer() {2, 4}, cnt) > -1 Then
                            asee = str : asef = KSTR2(cnt, 0) : aseg = TRA(NullToNum(reader("mKEY")), config.xxPICPR, ")")
                        End If
                    Loop : reader.Close()
                    Catch ex
                        If reader IsNot Nothing Then reader.Close()
                        cn조회.Close() : F작업중설정(False) : Cursor = Cursors.Arrow
                        MsgBox(ex.Message) : Return
                    End Try

                    ' The search stops at the first year that has filled both results, so older
                    ' years cannot override them. A year that completes only one result lets the
                    ' descent continue.
                    If ased.Trim.Length > 0 Then found2 = True
                    If asee.Trim.Length > 0 And asef.Trim.Length > 0 And aseg.Trim.Length > 0 Then
                        found1 = True
                    End If : If found2 And found1 Then Exit For
                Next
                ' d마진 and d마진율, passed to F원가마진계산 here, are formatted into the record built next.
                F원가마진계산(ascf, s전표, i순번, i계정, ECod, d행수량, d행단가, arwh, arwk, d원가, d마진, d마진율, True)

                ' The fields are split back by index. Field 0 is a space-joined sort prefix.
                ' Fields 1 to 3 are the name, color and code. Field 5 is SiCust, 6 is pc運, 7 is
                ' pc仲, 8 is asef, 19 is the quantity and 20 is durl, giving 21 fields in total.
                strL = row("dd加") & " " & row("yyyy月dd") & " " & row("예码") & " " & SiCust & Chr(21) & row("예名") & Chr(21) & row("예色") & Chr(21) & row("예코드") & Chr(21) & " " & Chr(21) & SiCust & Chr(21) & row("pc運") & Chr(21) & row("pc仲") & Chr(21) & asef & Chr(21) & aseg & Chr(21) & asee & Chr(21) & TRA(row("pc計"), config.xxPICPR, " ") & Chr(21) & TRG(row("pc本") + row("pc工"), config.xxPICGUM, " ") & Chr(21) & ased & Chr(21) & TRG(d마진, config.xxPICGUM, " ") & Chr(21) & TRA(d마진율, "#,##0", " ") & Chr(21) & 일자 & Chr(21) & 고객 & Chr(21) & 전표출력 & Chr(21) & 수량 & Chr(21) & row("durl")
                arr2.Add(strL)
            End If : row = Nothing
        Next
        cn조회.Close()
        If arr2.Count = 0 Then F작업중설정(False) : Cursor = Cursors.Arrow : Exit Sub
        ' Records are sorted as whole strings, so the leading sort prefix decides the row order
        ' and brings the same group together.
        arr2.Sort()


        frm출력.Text = "원材料0323"
        frm출력.c환경폭디폴트 = "120" '사이즈에_따라_변경되면_안됨. 기존(폭20씩)방식과 다르게, 이번달은 폭10, 전월/전체는 종전방식이라,,, 판단플래그

        ' Dates are collected one day at a time from dt1 until the year passes asal's year.
        ' Starting on the last day of that year gives exactly one column. Starting in a later year
        ' gives none.
        dt년월 = dt1.Value
        ReDim colDates(-1)
        While True
            dayX = DTOC(dt년월)
            If util.YEAR4(dayX) > util.YEAR4(asal) Then Exit While
            util.arrStrADD(colDates, dayX)
            dt년월 = dt년월.AddDays(1)
        End While


        ' The sheet has seven fixed columns, n date columns, then 남 and 비고. For example, n = 31
        ' gives 40 columns, indexed 0 to 39.
        frm출력.fpS.ColumnCount = 7 + colDates.Length + 12 - 10
        ' Each column has five definition slots: slot 0 is the header, slot 1 is the format, and
        ' slots 2 and 4 are blank.
        ReDim frm출력.spFIELD(frm출력.fpS.ColumnCount - 1, 4)
        frm출력.spFIELD(0, 0) = "수koku" : frm출력.spFIELD(0, 1) = "" : frm출력.spFIELD(0, 2) = "" : frm출력.spFIELD(0, 4) = ""
        frm출력.spFIELD(1, 0) = "수koku" : frm출력.spFIELD(1, 1) = "" : frm출력.spFIELD(1, 2) = "" : frm출력.spFIELD(1, 4) = ""
        frm출력.spFIELD(2, 0) = "목적量" : frm출력.spFIELD(2, 1) = "" : frm출력.spFIELD(2, 2) = "" : frm출력.spFIELD(2, 4) = ""
        frm출력.spFIELD(3, 0) = "총金" : frm출력.spFIELD(3, 1) = "fÏ" & config.xxPICEA : frm출력.spFIELD(3, 2) = "" : frm출력.spFIELD(3, 4) = ""
        frm출력.spFIELD(4, 0) = "期送" : frm출력.spFIELD(4, 1) = "" : frm출력.spFIELD(4, 2) = "" : frm출력.spFIELD(4, 4) = ""
        frm출력.spFIELD(5, 0) = "支送" : frm출력.spFIELD(5, 1) = "fÏ" & config.xxPICEA : frm출력.spFIELD(5, 2) = "" : frm출력.spFIELD(5, 4) = ""
        frm출력.spFIELD(6, 0) = "계" : frm출력.spFIELD(6, 1) = "" : frm출력.spFIELD(6, 2) = "" : frm출력.spFIELD(6, 4) = ""
        ' cols is the first date column, index 7.
        i = 6 : cols = i + 1
        For j = 0 To colDates.Length - 1
            i = i + 1 : frm출력.spFIELD(i, 0) = SUBS(colDates(j), 4, 10000000)
            frm출력.spFIELD(i, 1) = config.xxPICEA : frm출력.spFIELD(i, 2) = "" : frm출력.spFIELD(i, 4) = ""
        Next
        ' coln keeps the 남 column index, and 비고 sits at coln + 1.
        i = i + 1 : coln = i : frm출력.spFIELD(i, 0) = "남" : frm출력.spFIELD(i, 1) = "" : frm출력.spFIELD(i, 2) = "" : frm출력.spFIELD(i, 4) = ""
        i = i + 1 : frm출력.spFIELD(i, 0) = "비고" : frm출력.spFIELD(i, 1) = "" : frm출력.spFIELD(i, 2) = "" : frm출력.spFIELD(i, 4) = ""
        If True Then
            frm출력.spEXTEND = {{"환경사원", ""},
            {"환경잘못", ""},
            {"환경문제", ""}}
        End If
        ' fp정의 runs after spFIELD and spEXTEND are filled, so it sees the complete column
        ' definitions.
        frm출력.fp정의(True, True) : frm출력.Title = frm출력.Text : frm출력.c환경폰트디폴트 = "dD굴,10" : frm출력.SubTitle = {util.YEAR4(asak) & " - " & util.YEAR4(asal), s사원범위}
        frm출력.fpS.RowCount = 0
        str = ""
        '=============================주거래처(수koku / 목적地)찾기 ================================
        frm출력.fpS.RowCount = arr2.Count
        For j = 0 To arr2.Count - 1
            strPRINT = drSPLIT(arr2(j), Chr(21), 21, 1000)
            ' A new name, color and code key starts a group. br jumps past the previous group's dc
            ' rows, and the running total restarts. For example, with groups of 3 and 2 rows, br
            ' is 0 for rows 0 to 2 and becomes 3 at row 3.
            If str <> strPRINT(1) & strPRINT(2) & strPRINT(3) Then 최초 = Nothing : str = strPRINT(1) & strPRINT(2) & strPRINT(3) : br = br + dc : dc = 0
            dc = dc + 1
            최초 = 최초 + drVAL(strPRINT(7), True)
            frm출력.fpS.Cells(j, 0).Text = strPRINT(1) '.Trim
            frm출력.fpS.Cells(j, 1).Text = strPRINT(2) '.Trim
            frm출력.fpS.Cells(j, 2).Text = strPRINT(3) '.Trim
            frm출력.fpS.Cells(br, 3).Text = TRA(최초, config.xxPICEA, "dD굴,18,bold").Trim '합계캘럼
            frm출력.fpS.Cells(j, 4).Text = strPRINT(5) '.Trim
            frm출력.fpS.Cells(j, 5).Text = strPRINT(6) '.Trim
            ' 남 shows asef (field 8), and 비고 shows the quantity (field 19).
            frm출력.fpS.Cells(j, coln).Text = strPRINT(8) '.Trim '남
            frm출력.fpS.Cells(j, coln + 1).Text = strPRINT(19) '.Trim
            ' The row's quantity goes into the date column whose position matches field 20 within
            ' colDates.
            cc = Array.IndexOf(colDates, strPRINT(20))

            frm출력.fpS.Cells(j, cols + cc).Text = TRA(strPRINT(7), config.xxPICEA, "dD굴,18,bold").Trim
            '필드 크기만큼 셀 병합
            frm출력.fpS.Cells(br, 0).RowSpan = dc
            frm출력.fpS.Cells(br, 1).RowSpan = dc
            frm출력.fpS.Cells(br, 2).RowSpan = dc
            frm출력.fpS.Cells(br, 3).RowSpan = dc
            If dc > 1 Then frm출력.fpS.Cells(br, 0, br, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top Else frm출력.fpS.Cells(br, 0, br, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Next
        With frm출력.fpS
            ' The LineBorder flags are left, top, right and bottom. Every cell gets right and
            ' bottom lines, and the first column also gets a left line, which forms the grid.
            .Cells(0, 1, .RowCount - 1, .ColumnCount - 1).Border =
                            New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, True, True) '테두리-격자무늬
            .Cells(0, 0, .RowCount - 1, 0).Border =
                            New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, True, False, True, True) '테두리-격자무늬
            ' frm출력.pos locates columns by header text, so these ranges follow the headers rather
            ' than fixed indexes.
            .Cells(0, frm출력.pos("수koku", True), (.RowCount - 1), frm출력.pos("목적量", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(0, frm출력.pos("수koku", True), (.RowCount - 1), frm출력.pos("목적量", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center '필드 크기만큼 셀 병합
            .Cells(0, cols, (.RowCount - 1), cols + colDates.Length - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(0, cols, (.RowCount - 1), cols + colDates.Length - 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center '필드 크기만큼 셀 병합
            .Cells(0, frm출력.pos("비고", True), (.RowCount - 1), frm출력.pos("비고", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center '비고는 세로-중간
        End With
        ' is출력완료 is set only when a sheet was actually built. Both early exits leave it unchanged.
        is출력완료 = True
    End Sub

End Class
