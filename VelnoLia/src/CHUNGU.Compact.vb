Imports FarPoint.Win.Spread

Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Builds the billing statement in three stages. It reads the column layout and creates the
    ''' print form. It loads every matching sales row for each year into dt청구 and totals it in
    ''' several passes over the same DataView. It then clones fp고정S into one sheet per page, appends
    ''' the totals and balance rows to the last sheet, and shows the print form. Every early Return
    ''' restores the arrow cursor, and those after mConn.Open also close the connection.
    ''' </summary>
    Private Sub F표준간결()
        Dim n순번 As Integer
        ' p폼ID is a two-dimensional table of field definitions. Its row is picked by the two-digit
        ' indexes in the layout string, and its columns 1, 2, 4 and 5 are copied into spFIELD
        ' below.
        Dim p폼ID As Array = F016_청구서견적서(16, False)
        Dim CAP名 As String = ""
        Dim C양식여백 As String = ""

        frm인쇄 = New frmPRINT
        al독립폼.Add({frm인쇄, ""})
        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)
        frm인쇄.is엑셀헤더표시 = False

        '이메일발송
        frm인쇄.p이메일거래처 = mCust

        ' D미수점검 is the saved layout string. Its first two characters give the column count, and
        ' each column's row index into p폼ID is read two characters at a time from position 4k-1,
        ' so at positions 3, 7, 11 and so on.
        Dim D미수점검 As String = util.cfgRead(CAP名, p폼ID(0, 0), "")
        ' Val yields 0 for an empty or non-numeric prefix, so a missing or unreadable saved layout
        ' falls back to the default layout held in p폼ID(0, 0).
        If Val(util.SUBS(D미수점검, 1, 2)) = 0 Then D미수점검 = p폼ID(0, 0)
        If util.cfgRead(C양식여백, "", "") <> "" Then g양식여백 = util.TRIM(util.cfgRead(C양식여백, "", "")) Else g양식여백 = ""
        frm인쇄.MeText양식여백 = g양식여백
        frm인쇄.Text = g양식여백 & "  거래처: " & Me.lb거래처.Text & "  " & util.YEAR4(s시작일자) & "-" & util.YEAR4(s종료일자) : frm인쇄.Title = frm인쇄.Text
        Dim D合 As Integer = Val(util.SUBS(D미수점검, 1, 2))
        ' CHK_FORM checks the count against the table's upper bound before any index read from the
        ' layout is used to address p폼ID.
        If CHK_FORM(D合, p폼ID.GetUpperBound(0), D미수점검, "") = False Then Me.Cursor = Cursors.Arrow : Return

        '----- 품목줄수
        Dim D품목줄수 As Integer = util.drVAL(tb품목줄수.Text, True)
        ' Item lines per page are kept between 20 and 50, and anything outside that range becomes
        ' 25.
        If D품목줄수 < 20 Or D품목줄수 > 50 Then D품목줄수 = 25

        Me.fp고정S.RowCount = 30
        ' The template holds 30 rows for 20 item lines, and each extra line adds one row. For 25
        ' lines, RowCount becomes 35 and D최대줄 is 34, so detail rows 10 through 34 give exactly 25
        ' lines.
        Me.fp고정S.RowCount += (D품목줄수 - 20)
        Dim D최대줄 As Integer = fp고정S.RowCount - 1
        ' Only the rows added past 29 get these spans here. The merged pairs 1-2, 3-4 and 5-6 are
        ' what make the column loops below skip an extra sheet column after fields 1, 2 and 3.
        For i001 As Integer = 30 To fp고정S.RowCount - 1
            Me.fp고정S.Cells(i001, 1, i001, 1).ColumnSpan = 2
            Me.fp고정S.Cells(i001, 3, i001, 3).ColumnSpan = 2
            Me.fp고정S.Cells(i001, 5, i001, 5).ColumnSpan = 2
        Next
        ' Each spFIELD row holds the header text, an alignment flag (empty means left, anything
        ' else means right), two more definition values and the zero-based field index.
        frm인쇄.spFIELD = New String(D合 - 1, 4) {}
        myFps.ColumnCount = D合
        Dim D値 As Integer
        For k As Integer = 1 To D合
            D値 = Val(util.SUBS(D미수점검, 4 * k - 1, 2))
            frm인쇄.spFIELD(k - 1, 0) = p폼ID(D値, 1)
            myFps.ColumnHeader.Cells(0, k - 1).Text = p폼ID(D値, 1)
            myFps.ColumnHeader.Cells(0, k - 1).HorizontalAlignment = CellHorizontalAlignment.Center
            ' The first field always gets an empty flag, so the first column is always
            ' left-aligned.
            If k = 1 Then
                frm인쇄.spFIELD(k - 1, 1) = ""
            Else
                frm인쇄.spFIELD(k - 1, 1) = p폼ID(D値, 4)
            End If
            frm인쇄.spFIELD(k - 1, 2) = p폼ID(D値, 5)
            frm인쇄.spFIELD(k - 1, 3) = p폼ID(D値, 2)
            frm인쇄.spFIELD(k - 1, 4) = D値 - 1
        Next

        ' This fills spFIELD항목변경, whose non-empty entries replace the header texts when each page
        ' is built.
        frm인쇄.F항목변경값불러오기(CAP名, 0)

        ' The header, detail and total loops all read spFIELD rows 0 through 8, so a layout with
        ' fewer than nine fields is rejected before any page is built.
        If myFps.ColumnCount < 9 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("외곽선인쇄(굵은선찾기 제외)는 전체 9칼럼 이상만 가능합니다.", MsgBoxStyle.Critical) : Return
        End If

        frm인쇄.Title = frm인쇄.Text
        frm인쇄.is엑셀헤더표시 = False
        frm인쇄.is읽기전용모드 = True
        frm인쇄.is견적서 = True
        frm인쇄.is청구서 = True
        frm인쇄.is계산서 = True
        frm인쇄.is외곽선 = True
        frm인쇄.is그리드 = False
        frm인쇄.is공급자인쇄 = False
        ' The row band 10 to D최대줄 passed here is the same band the detail rows fill on every page.
        frm인쇄.arr자동줄연동 = {10, D최대줄}
        frm인쇄.is헤더 = False
        frm인쇄.is스킨 = False
        ' There are twelve default widths, one for each sheet column 0 to 11 that the
        ' field-to-column mapping reaches.
        frm인쇄.c환경폭디폴트 = "200,600,600,1000,1000,200,3000,1300,1200,1200,1400,1500"
        frm인쇄.c환경줄디폴트 = "0,170"
        frm인쇄.c환경폰트디폴트 = "굴림,9,FontStyleRegular"
        frm인쇄.c도장디폴트 = "1655,0,2394,1316,255,368,300"
        frm인쇄.c팩스번호 = DBUtil.GuraeRead("FAX번호", mCust, False, False)
        '--------------------------------------------------------------------------------

        Dim ts2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        ' ts2 lets the supplier block wrap over several lines, and ts3 sets vertical text for the
        ' cell at row 3, column 6.
        ts2.WordWrap = True : ts2.Multiline = True : ts2.MaxLength = 40000
        Dim ts3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        ts3.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown


        frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)

        ' Only these aggregate arrays are emptied here. The grouping pass appends to them with
        ' arrStrADD and arrDecADD, so stale entries would otherwise merge with this run.
        ReDim a품목키(-1) : ReDim a수량(-1) : ReDim a소비자가(-1) : ReDim a단가(-1) : ReDim a공급가액(-1) : ReDim a비고(-1)

        Dim D조건 As String = " : "

        '---------- 미수금은 출고일자만-----------------------------------------
        Dim DB2 As String
        ' With the current-date option checked, the upper date bound and the last year read move
        ' to x가상시계. This brings rows dated after the statement period into dt청구 so their amounts
        ' can be counted separately.
        If ck기간입금액_현재.Checked Then
            DB2 = util.DTOC(x가상시계, False, 0) : nDb년 = x가상시계.Year
        Else
            DB2 = s종료일자
        End If

        dt청구 = New DataTable
        mConn.Open()
        us년도범위설정(mConn)
        Dim sSQL As String
        ' Each year's table is filled into the same dt청구, so rows from every year in the range
        ' accumulate in one DataTable.
        For idb년 As Integer = nDb년년 To nDb년
            sSQL = "SELECT * FROM taxsheet_" & util.cYY(idb년) & " WHERE MID(출고일자,1,4)<>'" & D조건 & "' AND (고객ID=? OR 공급자ID=?) AND (출고일자>=? AND 출고일자<=?)"
            mAdapter = New OleDb.OleDbDataAdapter(sSQL, mConn)
            ' OleDb binds the ? placeholders by position, so these four parameters must stay in
            ' the order customer, supplier, start date, end date.
            mAdapter.SelectCommand.Parameters.AddWithValue("@고객ID", mCust)
            mAdapter.SelectCommand.Parameters.AddWithValue("@공급자ID", mCust)
            mAdapter.SelectCommand.Parameters.AddWithValue("@시작일자", s시작일자)
            mAdapter.SelectCommand.Parameters.AddWithValue("@종료일자", DB2)
            Try
                mAdapter.Fill(dt청구)
            Catch ex As Exception
                ' A failed fill in any year abandons the whole statement: the connection is
                ' closed, the message is shown, and no sheet has been added yet.
                mConn.Close() : Me.Cursor = Cursors.Arrow : MsgBox(ex.Message) : Return
            End Try
        Next

        dv청구 = New DataView(dt청구)
        dv청구.RowStateFilter = DataViewRowState.CurrentRows
        ' This sort sets both the printed order of the lines and the order in which the grouping
        ' pass below first meets each item.
        dv청구.Sort = "출고일자, 전표번호, 품명"
        dv청구.RowFilter = ""
        '------------ 미수금액 Filter & SUM
        m공급가액합 = 0 : m세액합 = 0 : m발생금액합 = 0 : m수량합 = 0
        Dim T거래유형 As Integer, T고객ID, T공급자ID As Integer
        Dim M공급가액 As Decimal, M부가세액 As Decimal, M판매단가 As Decimal
        Dim p코드 As Integer, p수량 As Decimal, p소비자가 As Decimal, p품명 As String
        Dim t세액구분F As Integer
        Dim t정기권 As Integer
        Dim n검색 As Integer

        If ck기간입금액_현재.Checked Then
            ' This pass sees only rows after the period end. Each qualifying amount is added to
            ' both m발생금액합 and m기간입금액, and the latter is later subtracted from the balance.
            m기간입금액 = 0 : dv청구.RowFilter = "출고일자>'" & s종료일자 & "'"
            For i002 As Integer = 0 To dv청구.Count - 1
                T거래유형 = dv청구.Item(i002).Item("거래유형") : T고객ID = dv청구.Item(i002).Item("고객ID") : T공급자ID = dv청구.Item(i002).Item("공급자ID")
                M공급가액 = dv청구.Item(i002).Item("공급가액") : M부가세액 = dv청구.Item(i002).Item("부가세액")
                ' Type 5 always counts, type 11 counts only when the customer is the buyer, and
                ' types 12 and 28 count only when the customer is the supplier. For example, a
                ' type 11 row with supply 1000 and VAT 100 adds 1100, while a type 12 row with the
                ' same figures adds 1000.
                If T거래유형 = 5 Or (T거래유형 = 11 And mCust = T고객ID) Or (T거래유형 = 12 And mCust = T공급자ID) Or (T거래유형 = 28 And mCust = T공급자ID) Then
                    Dim T As Decimal
                    If T거래유형 = 11 Then T = M공급가액 + M부가세액 Else T = M공급가액 '카드매출
                    m발생금액합 += T : m기간입금액 += T
                End If
            Next
            ' From here the view holds only rows up to the period end.
            dv청구.RowFilter = "출고일자<='" & s종료일자 & "'"
        End If
        '-----------------------------------------------------------------------------------------------------------

        al거래내역 = New ArrayList

        ' This pass applies the same qualifying rule to the rows under the current filter. It adds
        ' to m발생금액합 and records date, type and amount in al거래내역.
        For i002 As Integer = 0 To dv청구.Count - 1
            s출고일자 = dv청구.Item(i002).Item("출고일자") : n전표번호 = dv청구.Item(i002).Item("전표번호") : T거래유형 = dv청구.Item(i002).Item("거래유형") : T고객ID = dv청구.Item(i002).Item("고객ID") : T공급자ID = dv청구.Item(i002).Item("공급자ID")
            p코드 = dv청구.Item(i002).Item("품목ID") : p수량 = dv청구.Item(i002).Item("수량") : p소비자가 = dv청구.Item(i002).Item("소비자가")
            M판매단가 = dv청구.Item(i002).Item("판매단가") : M공급가액 = dv청구.Item(i002).Item("공급가액") : M부가세액 = dv청구.Item(i002).Item("부가세액") : p품명 = dv청구.Item(i002).Item("품명")
            t세액구분F = dv청구.Item(i002).Item("세액구분F") : t정기권 = CInt(NullToNum(dv청구.Item(i002).Item("정기권")))

            If T거래유형 = 5 Or (T거래유형 = 11 And mCust = T고객ID) Or (T거래유형 = 12 And mCust = T공급자ID) Or (T거래유형 = 28 And mCust = T공급자ID) Then
                Dim V As Decimal
                If T거래유형 = 11 Then V = M공급가액 + M부가세액 Else V = M공급가액 '카드매출
                m발생금액합 += V : al거래내역.Add({s출고일자, T거래유형, V})
            End If
        Next

        ' Assigning RowFilter replaces whatever filter was set before, so the totals, grouping and
        ' printing below use only this condition.
        dv청구.RowFilter = "거래유형<>0 AND 출고일자<='" & s종료일자 & "'"

        For i002 As Integer = 0 To dv청구.Count - 1
            p코드 = dv청구.Item(i002).Item("품목ID") : p수량 = dv청구.Item(i002).Item("수량") : p소비자가 = dv청구.Item(i002).Item("소비자가")
            M판매단가 = dv청구.Item(i002).Item("판매단가") : M공급가액 = dv청구.Item(i002).Item("공급가액") : M부가세액 = CType(dv청구.Item(i002).Item("부가세액"), Decimal)
            ' These sums are complete before paging starts, which is why every page header can
            ' show the same period total.
            m공급가액합 += M공급가액 : m수량합 += p수량 : m세액합 += M부가세액
            ' The grouping key is the item ID padded to 10 followed by the unit price padded to
            ' 10. The same item at two prices therefore stays as two entries. Rows for item 123 at
            ' price 500 with quantities 2 and 3 become one entry with quantity 5.
            n검색 = StrASCAN(a품목키, drSTR(p코드, 10) & drSTR(M판매단가, 10))
            If n검색 = -1 Then
                arrStrADD(a품목키, drSTR(p코드, 10) & drSTR(M판매단가, 10)) : arrStrADD(a품명, NullToStr(dv청구.Item(i002).Item("품명"))) : arrStrADD(a규격, NullToStr(dv청구.Item(i002).Item("규격")))
                arrStrADD(a비고, "") : arrDecADD(a수량, p수량) : arrDecADD(a소비자가, p소비자가) : arrDecADD(a단가, M판매단가) : arrDecADD(a공급가액, M공급가액)
            Else
                a수량(n검색) += p수량 : a소비자가(n검색) += p소비자가 : a공급가액(n검색) += M공급가액
            End If
        Next

        ' This is the balance at the period end. When post-period rows were counted above, their
        ' sum is taken off so the figure excludes them.
        m미수잔액 = CUSTJAN_DATE(mConn, s종료일자, -1, mCust, 0, 0, False)
        If ck기간입금액_현재.Checked Then m미수잔액 -= m기간입금액

        '-----------------
        Dim R As Integer = 9, cRow As Integer = 0
        Dim nFp As Integer = -1

        '-----------------
        For i002 As Integer = 0 To dv청구.Count - 1
            If R = 9 Then
                '첫줄 문
                frm인쇄.fp.Sheets.Add(fpUTIL.fpClone(Me.fp고정S))
                nFp += 1
                With frm인쇄.fp.Sheets(nFp)
                    ' Column 0 of the detail band is cleared before anything is written into it.
                    .SheetName = "Sheet" & nFp + 1 : .Cells(10, 0, D최대줄, 0).Text = ""
                    .DefaultStyle.CellType = TxtCell : .DefaultStyle.BackColor = Color.Transparent : .DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
                    .DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center

                    .Cells(0, 0).Text = g양식여백

                    If Me.ck기간표시.Checked Then
                        .Cells(4, 0).Text = "거래기간:" & util.YEAR4(s시작일자) & "-" & util.YEAR4(s종료일자)
                    Else
                        .Cells(4, 0).Text = ""
                    End If
                    ' Option 1 writes the date and this page's number. The total page count is
                    ' appended to the same cell once all sheets exist.
                    Select Case Me.cb일자표시.SelectedIndex + 1
                        Case 1
                            .Cells(2, 6).Text = util.DTOC4(Me.dt3.Value, False) & "(" & util.YOIL(Me.dt3.Value, False) & ") Page:" & util.PSTR(nFp + 1)
                        Case 2
                            .Cells(2, 6).Text = Me.dt3.Value.Year & "년" & Me.dt3.Value.Month & "월"
                        Case 3
                            .Cells(2, 6).Text = Me.dt3.Value.Year & "년"
                        Case 4
                            .Cells(2, 6).Text = ""
                        Case 5
                            .Cells(2, 6).Text = ""
                    End Select
                    .Cells(2, 0).HorizontalAlignment = CellHorizontalAlignment.Left : .Cells(2, 6).HorizontalAlignment = CellHorizontalAlignment.Right
                    .Cells(3, 0, 7, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                    .Cells(3, 0).Text = Me.lb거래처.Text & "님 귀하"
                    ' n미수표시 1 or 3 shows the period supply-plus-VAT total, and any other value
                    ' shows the end-of-period balance m미수잔액.
                    .Cells(5, 0).Text = "미수금액: " & StrIF(n미수표시 = 1 Or n미수표시 = 3, TRG(m공급가액합 + m세액합, xxPICGUM, "") & "(잔고+금일)", TRG(m미수잔액, xxPICGUM, "") & "(잔고)")
                    .Cells(6, 0).Text = "거래내역"
                    .Cells(7, 0).Text = "아래와 같이 청구합니다."

                    Call F견적서청구서폰트(frm인쇄.fp.Sheets(nFp), 3, False) : .Cells(3, 6, 7, 11).CellType = ts2 : .Cells(3, 6).CellType = ts3
                    .Cells(3, 6).Text = ""
                    ' The same configuration test decides whether the postal code is printed and,
                    ' at the end, whether the print form is made an MDI child.
                    If cfg숫자("116", "242", "") = 0 Then .Cells(3, 8).Text = sv공급자대체("우편번호", "", "", False, 0)
                    .Cells(4, 8).Text = sv공급자대체("소재지주소", "", "", False, 0)
                    .Cells(4, 11).Text = sv공급자대체("소재지주소2", "", "", False, 0)
                    .Cells(5, 8).Text = sv공급자대체("업태", "", "", False, 0)
                    .Cells(6, 8).Text = sv공급자대체("사업자등록번호", "", "", False, 0)
                    .Cells(6, 11).Text = sv공급자대체("전화번호", "", "", False, 0)
                    .Cells(7, 8).Text = sv공급자대체("종목", "", "", False, 0)
                    .Cells(7, 11).Text = sv공급자대체("팩스번호", "", "", False, 0)

                    .Cells(9, 0, 9, 11).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, True, True)
                    .Cells(10, 0, D최대줄, 11).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)

                    Dim j001 As Integer = 0
                    ' Field k maps to sheet column j001, with one extra column skipped after
                    ' fields 1, 2 and 3. Fields 0 to 8 therefore land in columns 0, 1, 3, 5, 7, 8,
                    ' 9, 10 and 11.
                    For k As Integer = 0 To 8
                        If frm인쇄.spFIELD(k, 1) = "" Then
                            .Cells(9, j001).HorizontalAlignment = CellHorizontalAlignment.Left
                        Else
                            .Cells(9, j001).HorizontalAlignment = CellHorizontalAlignment.Right
                        End If
                        .Cells(9, j001).Text = frm인쇄.spFIELD(k, 0)
                        If frm인쇄.spFIELD항목변경.Length > 0 Then
                            If frm인쇄.spFIELD항목변경(k) <> "" Then .Cells(9, j001).Text = frm인쇄.spFIELD항목변경(k)
                        End If
                        j001 += 1 : If k = 1 Or k = 2 Or k = 3 Then j001 += 1
                    Next

                    ' Column 0 keeps its text only when the first field is the date field.
                    If frm인쇄.spFIELD(0, 0) <> "일자" Then .Cells(10, 0, D최대줄, 0).Text = ""
                End With

            End If

            R += 1
            With frm인쇄.fp.Sheets(nFp)
                s출고일자 = dv청구.Item(i002).Item("출고일자") : n전표번호 = dv청구.Item(i002).Item("전표번호") : T거래유형 = dv청구.Item(i002).Item("거래유형") : T고객ID = dv청구.Item(i002).Item("고객ID") : T공급자ID = dv청구.Item(i002).Item("공급자ID")
                p코드 = dv청구.Item(i002).Item("품목ID") : p수량 = dv청구.Item(i002).Item("수량") : p소비자가 = dv청구.Item(i002).Item("소비자가")
                M판매단가 = dv청구.Item(i002).Item("판매단가") : M공급가액 = dv청구.Item(i002).Item("공급가액") : M부가세액 = dv청구.Item(i002).Item("부가세액") : p품명 = dv청구.Item(i002).Item("품명")
                t세액구분F = dv청구.Item(i002).Item("세액구분F") : t정기권 = CInt(NullToNum(dv청구.Item(i002).Item("정기권")))
                ' Every row field is written as plain text; numbers are formatted by TRA or TRG
                ' before being stored.
                .Cells(R, 0, R, 10).CellType = TxtCell

                Dim D列 = 0
                ' This uses the same field-to-column mapping as the header row, so each value sits
                ' under its own heading.
                For K As Integer = 0 To 8
                    If frm인쇄.spFIELD(K, 1) = "" Then
                        .Cells(R, D列).HorizontalAlignment = CellHorizontalAlignment.Left
                    Else
                        .Cells(R, D列).HorizontalAlignment = CellHorizontalAlignment.Right
                    End If
                    Dim V As String = frm인쇄.spFIELD(K, 0)
                    Select Case V
                        Case "일자"
                            .Cells(R, D列).Text = util.YEAR4(s출고일자)
                        Case "DATE"
                            .Cells(R, D列).Text = util.STRT(s출고일자, "년", "월")
                        Case "전표번호"
                            .Cells(R, D列).Text = n전표번호
                        Case "대분류"
                            .Cells(R, D列).Text = F대분류명(mConn, dv청구.Item(i002).Item("대분류ID"), 0)
                        Case "품명"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("품명"))
                        Case "규격"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("규격"))
                        Case "외상증빙"
                            '
                        Case "거래처명", "거래처코드"
                            .Cells(R, D列).Text = p품명
                        Case "수량"
                            .Cells(R, D列).Text = TRA(p수량, xxPICEA, "", -1, -1)
                        Case "소비자가"
                            .Cells(R, D列).Text = TRA(p소비자가, xxPICEA, "", -1, -1)
                        Case "단가"
                            .Cells(R, D列).Text = TRA(M판매단가, xxPICPR, "", -1, -1)
                        Case "공급가액"
                            .Cells(R, D列).Text = TRG(M공급가액, xxPICGUM, "")
                        Case "세액"
                            .Cells(R, D列).Text = TRG(M부가세액, xxPICGUM, "")
                        Case "금액"
                            .Cells(R, D列).Text = TRG(M공급가액 + M부가세액, xxPICGUM, "")
                        Case "거래분류"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("거래분류"))
                        Case "거래내용"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("거래내용"))
                        Case "거래처전화"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("거래처전화"))
                        Case "거래처휴대폰"
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("거래처휴대폰"))
                        Case "순번"
                            ' n순번 is never reset between pages, so numbering runs on across the
                            ' whole statement.
                            n순번 += 1
                            .Cells(R, D列).Text = drSTR(n순번, 4)
                        Case "MONT1", "MONT2", "DAY2"
                            ' ReDim Preserve makes the array exactly three elements long. A name
                            ' with fewer than three comma parts leaves the missing ones empty
                            ' instead of failing on the index, and any parts past the third are
                            ' dropped.
                            Dim T월 = Split(p품명, ",") : ReDim Preserve T월(2)
                            Select Case V
                                Case "MONT1" : .Cells(R, D列).Text = T월(0)
                                Case "MONT2" : .Cells(R, D列).Text = T월(1)
                                Case "DAY2" : .Cells(R, D列).Text = T월(2)
                            End Select
                        Case "거래청구"
                            .Cells(R, D列).Text = STRT(s출고일자, "년", "월")
                        Case "입고단가"
                            .Cells(R, D列).Text = TRA(NullToNum(dv청구.Item(i002).Item("판매단가")), xxPICPR, "", -1, -1)
                        Case "입고금액"
                            .Cells(R, D列).Text = TRA(NullToNum(dv청구.Item(i002).Item("공급가액")), xxPICPR, "", -1, -1)
                        Case "입고수량"
                            .Cells(R, D列).Text = TRA(NullToNum(dv청구.Item(i002).Item("수량")), xxPICPR, "", -1, -1)
                        Case "입고세액"
                            .Cells(R, D列).Text = TRA(NullToNum(dv청구.Item(i002).Item("부가세액")), xxPICPR, "", -1, -1)
                        Case "입고잔액", "출고잔액"
                            Dim s규격 As String = NullToStr(dv청구.Item(i002).Item("규격"))
                            Dim s품명 As String = p품명
                            If V = "입고잔액" Then
                                .Cells(R, D列).Text = F자유규격(s규격, s품명)(0)
                            Else
                                .Cells(R, D列).Text = F자유규격(s규격, s품명)(1)
                            End If
                        Case "몇개"
                            Dim n기존 As Integer = NullToNum(dv청구.Item(i002).Item("허니시럽")) '기존
                            .Cells(R, D列).Text = Ea2Box(n기존, p수량, True, 0, 0, False)
                        Case "매입(NAME)"
                            .Cells(R, D列).Text = TRA(ItemRead("매입처명", p코드, False, False), xxPICPR, "", -1, -1)
                        Case "매출(NAME)"
                            .Cells(R, D列).Text = TRA(ItemRead("매출처명", p코드, False, False), xxPICPR, "", -1, -1)
                        Case "구입처"
                            .Cells(R, D列).Text = TRA(ItemRead("구입처명", p코드, False, False), xxPICPR, "", -1, -1)
                        Case "판매처"
                            .Cells(R, D列).Text = TRA(ItemRead("판매처명", p코드, False, False), xxPICPR, "", -1, -1)
                        Case "판매건수"
                            .Cells(R, D列).Text = TRA(ItemRead("판매건수", p코드, False, False), xxPICPR, "", -1, -1)
                        Case "판매단가"
                            .Cells(R, D列).Text = TRA(ItemRead("판매단가維持", p코드, False, False), xxPICPR, "", -1, -1)
                        ' Cases are tested in order, so this runtime name only takes effect when
                        ' it matches none of the literal cases above it.
                        Case SaName("거래처")
                            .Cells(R, D列).Text = NullToStr(dv청구.Item(i002).Item("거래처명"))
                        Case "규격1+규격2"
                            .Cells(R, D列).Text = KSTR2(T거래유형, p수량)
                        Case "CfgSet1"
                            .Cells(R, D列).Text = GTIT전표비고(cn비고, util.YEAR4(s출고일자), n전표번호, T거래유형, T고객ID, "ITEM_CFG0")
                    End Select
                    D列 += 1 : If K = 1 Or K = 2 Or K = 3 Then D列 += 1
                Next

            End With
            ' When the last detail row of the page is filled, R goes back to 9 so the next row
            ' opens a new sheet.
            If R = D최대줄 Then R = 9
        Next

        ' The closing note goes on the row after the last line, but only when the page is partly
        ' filled. If the page ended exactly full, R is already 9 and no note is written.
        If R > 9 And R < D최대줄 Then
            R += 1
            With frm인쇄.fp.Sheets(nFp)
                If cfgFORROW_EMP.Trim.Length <= 1 Then
                    .Cells(R, 1).Text = "※ 물품을 수령하셨으면 아래는 꼭 확인 후 서명날인 바랍니다.                                                                                                                           "
                Else
                    .Cells(R, 1).Text = cfgFORROW_EMP
                End If
            End With

        End If

        ' With one or more sheets, option 1 turns each page label into "Page:n :m", where m is the
        ' final sheet count. The column found for the 규격 field, if any (-1 means none), is merged
        ' vertically on every sheet.
        If frm인쇄.fp.Sheets.Count > 0 Then
            Dim D체크 As Object = frm인쇄.pos체크("규격", False)
            If Me.cb일자표시.SelectedIndex + 1 = 1 Then
                For i101 As Integer = 0 To frm인쇄.fp.Sheets.Count - 1
                    With frm인쇄.fp.Sheets(i101)
                        .Cells(2, 6).Text &= " :" & util.PSTR(frm인쇄.fp.Sheets.Count)
                        If D체크 > -1 Then .SetColumnMerge(D체크, FarPoint.Win.Spread.Model.MergePolicy.Always)
                    End With
                Next
            End If
        Else
            ' No qualifying row means no sheet was created, so nothing is shown.
            mConn.Close() : Me.Cursor = Cursors.Arrow : SIGN("데이터 없음", 2, "", True, False, True) : Return
        End If

        ' The previous-period balance is taken as of the day before the start date.
        s전월말일 = util.DTOC(util.CTOD(util.YEAR4(s시작일자)).AddDays(-1), False, 0)
        m전월미수 = CUSTJAN_DATE(mConn, s전월말일, -1, mCust, 0, 0, False)

        '누계 합계 위치------------------

        With frm인쇄.fp.Sheets(frm인쇄.fp.Sheets.Count - 1)
            ' The last sheet has D최대줄 + 1 rows, so the totals row is always appended directly
            ' below the detail band at index D최대줄 + 1.
            .RowCount += 1 : R = .RowCount - 1
            .Cells(R, 1, R, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)
            .Cells(R, 0).Font = .Cells(9, 0).Font : .Cells(R, 0).Text = "합 계"
            .Cells(R, 1).ColumnSpan = 2 : .Cells(R, 3).ColumnSpan = 2 : .Cells(R, 5).ColumnSpan = 2
            Dim j001 As Integer = 0
            ' The totals use the same field-to-column mapping as the header and detail rows, and
            ' only the fields named below get a figure.
            For k As Integer = 0 To 8
                If frm인쇄.spFIELD(k, 1) = "" Then
                    .Cells(R, j001).HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    .Cells(R, j001).HorizontalAlignment = CellHorizontalAlignment.Right
                End If
                Dim V As String = frm인쇄.spFIELD(k, 0)
                Select Case V
                    Case "대금금액"
                        .Cells(R, j001).Text = TRA(m수량합, xxPICEA, "", -1, -1)
                    Case "누계금액"
                        .Cells(R, j001).Text = TRA(m누계합, xxPICEA, "", -1, -1)
                    Case "공급가액"
                        .Cells(R, j001).Text = TRG(m공급가액합, xxPICGUM, "")
                    Case "세액"
                        .Cells(R, j001).Text = TRG(m세액합, xxPICGUM, "")
                    Case "금액"
                        .Cells(R, j001).Text = TRG(m공급가액합 + m세액합, xxPICGUM, "")
                End Select
                j001 += 1 : If k = 1 Or k = 2 Or k = 3 Then j001 += 1
            Next

            ' Each balance row spans all columns and passes its label through prtASPACE with the
            ' same width argument, 34, so the amounts start at the same position.
            If Me.ck미수금합계출력.Checked Then

                '전잔고 --------------------------------
                .RowCount += 1 : R = .RowCount - 1

                .Cells(R, 1, R, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, True, False, False)

                .Cells(R, 0).ColumnSpan = .ColumnCount
                .Cells(R, 0).BackColor = Color.White
                .Cells(R, 0).Text = prtASPACE("전월미수금액:" & util.YEAR4(s전월말일) & "까지", 34, "") & TRG(m전월미수, xxPICGUM, "")

                .Cells(R, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                ' Only n미수표시 values 2 and 6 add the separate period-increase row.
                If n미수표시 = 2 Or n미수표시 = 6 Then
                    '당월발생액
                    .RowCount += 1 : R = .RowCount - 1
                    .Cells(R, 0).ColumnSpan = .ColumnCount
                    .Cells(R, 0).BackColor = Color.White
                    .Cells(R, 0).Text = prtASPACE("당월증가액:" & util.YEAR4(s시작일자) & "~" & util.YEAR4(s종료일자) & "", 34, "") & TRG(m공급가액합 + m세액합, xxPICGUM, "")
                    .Cells(R, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                End If

                '당월발생액
                .RowCount += 1 : R = .RowCount - 1
                .Cells(R, 0).ColumnSpan = .ColumnCount
                .Cells(R, 0).BackColor = Color.White

                ' Both branches print m발생금액합. Only the label's end date differs: the virtual
                ' clock's date when post-period rows were included, and the period end otherwise.
                If Me.ck기간입금액_현재.Checked Then
                    '당월미수금액
                    .Cells(R, 0).Text = prtASPACE("전기미수금액:" & util.YEAR4(s시작일자) & "-" & util.DTOC4(x가상시계, False) & "", 34, "") & TRG(m발생금액합, xxPICGUM, "")
                Else
                    '당월미수금액
                    .Cells(R, 0).Text = prtASPACE("전기미수금액:" & util.YEAR4(s시작일자) & "~" & util.YEAR4(s종료일자) & "", 34, "") & TRG(m발생금액합, xxPICGUM, "")
                End If

                .Cells(R, 0).HorizontalAlignment = CellHorizontalAlignment.Left

                '미수금잔액
                .RowCount += 1 : R = .RowCount - 1
                .Cells(R, 0).ColumnSpan = .ColumnCount
                .Cells(R, 0).BackColor = Color.White
                ' With this option checked, supplier text returned by sv공급자대체 is appended after
                ' the balance amount.
                If Me.ck계좌번호표시.Checked Then
                    .Cells(R, 0).Text = prtASPACE("총미수금액:" & util.YEAR4(s종료일자) & "", 34, "") & TRG(m미수잔액, xxPICGUM, "") & "" & VatUtil.sv공급자대체("계좌번호", "", "", False, 0)
                Else
                    .Cells(R, 0).Text = prtASPACE("총미수금액:" & util.YEAR4(s종료일자) & "", 34, "") & TRG(m미수잔액, xxPICGUM, "")
                End If

                .Cells(R, 0).HorizontalAlignment = CellHorizontalAlignment.Left

            End If

            ' The rows appended below the detail band get the same side borders, and column 0 also
            ' gets its left edge.
            .Cells(D최대줄 + 1, 1, .RowCount - 1, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, False, True, True)
            .Cells(D최대줄 + 1, 0, .RowCount - 1, 0).Border = New FarPoint.Win.LineBorder(Color.Black, 1, True, False, True, True)
        End With


        mConn.Close()
        Me.Cursor = Cursors.Arrow
        ' Showing the form is the last step, after the connection is closed, so the print form
        ' only ever receives finished sheets.
        If cfg숫자("116", "242", "") = 0 Then frm인쇄.MdiParent = n메인폼
        frm인쇄.Show()
    End Sub
End Class
