Imports FarPoint.Win.Spread

Partial Public Class CHUNGU : Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the print button by building an invoice or quotation preview for customer mCust over
    ''' the chosen date range. Layout 8 and the fixed nine-item option hand off to their own
    ''' routines and return. Otherwise the saved layout string is parsed into column definitions on
    ''' a new frmPRINT, every year's transaction table is read into one DataTable, and that table is
    ''' sorted and walked once. Sales rows are merged into parallel arrays and written as sheet
    ''' rows, while payment rows are summed into 당월매출액 and queued in 비고목록. Opening and closing balances
    ''' are then read, and the finishing routine for the layout runs before the preview is shown.
    ''' </summary>
    Private Sub 출력_양식(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt인쇄.Click

        Dim 출력순번 As Integer
        Dim 문자열 As String
        Dim 양식끝번호 As String


        Dim i, j, K, L, M As Integer
        Dim ii As Integer
        Dim tmpSTR, tmpSTR2 As String
        Dim calLENGTH As Integer
        Dim tmpDATE As String
        Dim strDTP As String
        Dim str출력값조정 As String()
        ' Both period bounds are turned into text before DemoCheck runs, and a False result
        ' returns before the cursor changes, so nothing needs restoring.
        byq = DTOC(dt1.Value)
        byr = DTOC(dt2.Value)
        If DemoCheck(byq, byr, bys, byt) = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' 양식번호 is the 1-based layout number (combo index 0 gives 1), and every later branch is
        ' chosen by it.
        양식번호 = cb양식.SelectedIndex + 1
        Dim tmp거래처코드 As Integer = 0
        ' And does not short-circuit, so VIP유료(False) is evaluated even when mCust or
        ' config.svRCOMP is zero.
        If mCust > 0 And config.svRCOMP > 0 And VIP유료(False) Then
            tmp거래처코드 = GuraeRead("사업장", mCust)
            If tmp거래처코드 > 0 Then
                cfg("사업장통합거래처번호", tmp거래처코드)
            End If
        End If

        Select Case 양식번호
            ' Layout 8 runs only after VIP유료(True) succeeds, and F경남정보통신 produces all of its
            ' output.
            Case 8
                If VIP유료(True) = False Then Exit Sub
                F경남정보통신()
                Exit Sub
        End Select
        ' The fixed nine-item option only affects layouts 1 to 3; other layouts ignore the
        ' checkbox.
        If ck항목9개고정.Checked = True AndAlso 양식번호 <= 3 Then
            F표준간결()
            Exit Sub
        End If

        ' FF is the item table: FF(0, 0) holds the default layout string, and a row indexed by
        ' item number holds the item name in column 1 and further attributes in columns 2, 4 and
        ' 5.
        Dim FF As Array = F016_청구서견적서(16, False)


        양식끝번호 = "청구서.견적서끝번호"
        Dim Key양식여백문자열 = "양식여백문자열"


        Dim tmpSQL As String = ""


        인쇄창 = New frmPRINT
        Dim ItemValue As Decimal


        ' The default sheet fpS is removed so the sheet added later becomes Sheets(0), which the
        ' row loop appends to.
        al독립폼.Add(New Object() {인쇄창, ""})
        인쇄창.fp.Sheets.Remove(인쇄창.fpS)
        인쇄창.is엑셀헤더표시 = False

        인쇄창.p이메일거래처 = mCust
        인쇄창.p상호 = GuraeRead("상호", mCust)
        인쇄창.p휴대폰 = GuraeRead("휴대폰", mCust)

        If 양식번호 = 5 Then
            ' Layout 5 skips layout-string parsing, and F태성바인텍 is called again with stage 2 after
            ' the connection opens and stage 3 after the rows are read.
            F태성바인텍(1)
        Else
            문자열 = cfgRead(양식끝번호, FF(0, 0))
            ' An empty or non-numeric saved value makes Val return 0, so the default layout string
            ' FF(0, 0) is used instead.
            If Val(SUBS(문자열, 1, 2)) = 0 Then 문자열 = FF(0, 0)
            If 양식번호 = 7 Then
                ' Layout 7 has a built-in layout string only when cfgFWORK is 38; any other
                ' setting shows a message and stops after restoring the cursor.
                If cfgFWORK = 38 Then
                    문자열 = "19 1 272 36 12 12 64 44 8 08 12 09 10 13 83 1 12 17 8 72 16 12 18 12 20 12 26 12 29 2 19 2 144 0 8 0 13 0 16 0 18 0 21 2 31 2 48 2 87 4 87 3 90 0 90 1 90 2 90 3 90 4 90"
                Else
                    Me.Cursor = Cursors.Arrow
                    SIGN("대용라벨양식이 설정되어 있지 않습니다.", 2)
                    Exit Sub
                End If
                인쇄창.Text = "대용라벨 사용자출력"
                인쇄창.Title = "대용라벨 사용자출력"
            Else
                ' A non-empty saved margin text becomes the title 출력제목; otherwise a fixed caption
                ' is used, and 출력제목 is also written into cell (0, 0) below.
                If cfgRead(Key양식여백문자열, "") <> "" Then
                    출력제목 = TRIM(cfgRead(Key양식여백문자열, ""))
                Else
                    출력제목 = "견적서,청구서 출력"
                End If
                인쇄창.MeText양식여백 = 출력제목
                인쇄창.Text = 출력제목 & " - " & lb거래처.Text & " - " & YEAR4(byq) & " ~ " & YEAR4(byr)
                인쇄창.Title = 인쇄창.Text
            End If
            Dim 항목수 As Integer
            항목수 = Val(SUBS(문자열, 1, 2))
            ' CHK_FORM checks the item count against the size of FF before any columns are built;
            ' on failure the cursor is restored and nothing is shown.
            If CHK_FORM(항목수, FF.GetUpperBound(0), 문자열) = False Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' spFIELD holds one row per output column with five slots: item name, alignment
            ' marker, FF columns 5 and 2, and the zero-based item number.
            ReDim 인쇄창.spFIELD(항목수 - 1, 4)

            myFps.ColumnCount = 항목수
            Dim SUB순번 As Integer
            For ii = 1 To 항목수
                ' Item numbers are two-character fields placed every four characters after the
                ' count: column 1 reads position 3, column 2 reads position 7, column 3 reads
                ' position 11.
                SUB순번 = Val(SUBS(문자열, 4 * ii - 1, 2))
                인쇄창.spFIELD(ii - 1, 0) = FF(SUB순번, 1)
                myFps.ColumnHeader.Cells(0, ii - 1).Text = FF(SUB순번, 1)
                myFps.ColumnHeader.Cells(0, ii - 1).HorizontalAlignment = CellHorizontalAlignment.Center
                If ii = 1 Then
                    ' The first column always gets an empty marker, so its data cells are
                    ' left-aligned by the row loop, while the other columns take their marker from
                    ' FF.
                    인쇄창.spFIELD(ii - 1, 1) = ""
                Else
                    인쇄창.spFIELD(ii - 1, 1) = FF(SUB순번, 4)
                End If
                인쇄창.spFIELD(ii - 1, 2) = FF(SUB순번, 5)
                인쇄창.spFIELD(ii - 1, 3) = FF(SUB순번, 2)
                인쇄창.spFIELD(ii - 1, 4) = SUB순번 - 1
            Next
            ' Loads renamed headers into spFIELD항목변경, which replace the default header text in row
            ' 8.
            인쇄창.F항목변경값불러오기(양식끝번호, 0)
            ' At least four columns are required because rows 2 to 7 span columns 0–2 on the left
            ' and column 3 onward on the right.
            If myFps.ColumnCount < 4 Then
                Me.Cursor = Cursors.Arrow
                SIGN("적용할 수 있는 항목이 부족합니다.", 2)
                Exit Sub
            End If
            For ii = 2 To 7
                myFps.Cells(ii, 0).ColumnSpan = 3
                myFps.Cells(ii, 0).HorizontalAlignment = CellHorizontalAlignment.Left
                ' The right block spans every remaining column; with 6 columns it covers columns 3
                ' to 5.
                myFps.Cells(ii, 3).ColumnSpan = myFps.ColumnCount - 3 : myFps.Cells(ii, 3).HorizontalAlignment = CellHorizontalAlignment.Right
            Next
            myFps.DefaultStyle.CellType = TxtCell
            myFps.Cells(0, 0).Text = 출력제목
            If ck기간표시.Checked = True Then
                myFps.Cells(2, 0).Text = " (" & YEAR4(byq) & " - " & YEAR4(byr) & ")"
            Else
                myFps.Cells(2, 0).Text = ""
            End If
            myFps.Cells(2, 3).Font = myFps.Cells(2, 0).Font

            ' The right block of row 2 shows dt3 in the chosen style: full date with weekday, year
            ' and month, year only, a blank form label, or nothing.
            Select Case cb일자표시.SelectedIndex + 1
                Case 1 '일자 + 요일
                    myFps.Cells(2, 3).Text = DTOC4(dt3.Value) + " (" + YOIL(dt3.Value) + ")"
                Case 2 '년월
                    myFps.Cells(2, 3).Text = dt3.Value.Year & "년 " & dt3.Value.Month & "월"
                Case 3 '년
                    myFps.Cells(2, 3).Text = dt3.Value.Year & "년"
                Case 4
                    myFps.Cells(2, 3).Text = "작성일 : 년/월/일"
                Case 5
                    myFps.Cells(2, 3).Text = ""
            End Select

            myFps.Cells(3, 0, 3, myFps.ColumnCount - 1).Border = New FarPoint.Win.ComplexBorder(Nothing, TopBorder, Nothing, Nothing)
            myFps.Cells(3, 0).VerticalAlignment = CellVerticalAlignment.Center
            myFps.Cells(3, 0).Text = lb거래처.Text + " 님"
            myFps.Cells(5, 0).Text = " 아래와 같이 청구합니다."
            myFps.Cells(6, 0).Text = ""
            myFps.Cells(7, 0).VerticalAlignment = CellVerticalAlignment.Center

            ' The thick bottom border on row 7 separates the title block from the column header
            ' row 8.
            myFps.Cells(7, 0, 7, myFps.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 2, False, False, False, True)

            For i = 0 To myFps.ColumnCount - 1
                ' Row 8 repeats the column headers as ordinary cells so they print with the body,
                ' and a non-empty renamed header takes their place.
                myFps.Columns.Get(i).CellType = TxtCell : myFps.Cells(8, i).Text = myFps.ColumnHeader.Cells(0, i).Text
                If 인쇄창.spFIELD항목변경.Length > 0 Then
                    If 인쇄창.spFIELD항목변경(i) <> "" Then myFps.Cells(8, i).Text = 인쇄창.spFIELD항목변경(i)
                End If
                myFps.Cells(8, i).BackColor = Color.WhiteSmoke : myFps.Cells(8, i).HorizontalAlignment = CellHorizontalAlignment.Center
            Next

            MainUt.F견적서청구서폰트(myFps, 1)
            ' A clone of myFps is added, so data rows are appended to 인쇄창.fp.Sheets(0) while myFps
            ' itself stays unchanged.
            인쇄창.fp.Sheets.Add(fpClone(myFps))
            인쇄창.is공급자인쇄 = True
        End If
        인쇄창.is견적서 = True
        인쇄창.is청구서 = True
        인쇄창.is외곽선 = False : 인쇄창.is그리드 = False : 인쇄창.is스킨 = False
        인쇄창.c팩스번호 = 인쇄팩스번호.Trim()
        인쇄창.c환경폭디폴트 = "150"
        인쇄창.c환경줄디폴트 = "40"
        인쇄창.c환경폰트디폴트 = "Gulim"
        인쇄창.c도장디폴트 = "도장"

        ' Layout 4 is refused here with a message; for all other layouts strDTP excludes records
        ' whose 업무구분 equals it.
        If 양식번호 = 4 Then
            strDTP = "세금계산서"
            Me.Cursor = Cursors.Arrow
            SIGN("해당양식의 출력을 지원하지 않습니다.", 2)
            Exit Sub
        Else
            strDTP = "유통밴드"
        End If


        ' Totals are reset so repeated clicks do not add to the previous run.
        매출금액합계 = 0 : 매출부가세합계 = 0 : 당월매출액 = 0 : 매출단가합계 = 0 : byz = 0

        ' Emptying 병합키 makes StrASCAN match only lines merged in this run.
        ReDim 병합키(-1), 병합단가(-1), 병합판매단가(-1), 병합수량(-1), 병합금액(-1), bzn(-1), 병합품명(-1), 병합비고(-1)

        ' The connection stays open through the row loop, which calls F대분류명 with it, and through
        ' the balance reads, and closes at the end or when a fill fails.
        If DB연결.State = System.Data.ConnectionState.Open Then DB연결.Close()
        DB연결.Open() : ParentsConfig(DB연결)
        Select Case 양식번호
            Case 5
                F태성바인텍(2)
            Case 6
                F장미(True)
        End Select
        비고목록 = New ArrayList
        상세목록 = New ArrayList
        거래내역표 = New System.Data.DataTable

        ' With the until-now option, the query end moves to the virtual clock and the year loop is
        ' extended to that clock's year by overwriting byt.
        If ck기간입금액_현재.Checked = True Then
            tmpDATE = DTOC(config.x가상시계) : byt = config.x가상시계.Year
        Else
            tmpDATE = byr
        End If

        ' Each year lives in its own table named with cYY(i), and every fill appends to the same
        ' 거래내역표. OleDb binds ? parameters by position, so the five AddWithValue calls must keep the
        ' placeholder order.
        For i = bys To byt
            tmpSQL = "SELECT APTHEAD.거래일자 AS 거래일자 ,APTHEAD.일련번호 AS 일련번호 ,상품명 AS 내품명,비고 AS 내비고 , APTHEAD.루틴구분 AS 루틴구분 ,수량 AS 내수량 ,단가 AS 내단가, 판매단가 AS 판매단가, 판매거래처코드 AS 판매거래처코드,거래처코드 AS 매입거래처코드,상품코드 AS 상품코드, 규격 AS 규격, 거래순번 AS 거래순번 ,금액 AS 내금액, 부가세 AS 부가세 FROM APTLIST" & cYY(i) &
                " AS APTLIST,APTHEAD WHERE APTHEAD.일련번호 = APTLIST.일련번호 AND (APTHEAD.루틴구분 = 1 OR APTHEAD.루틴구분 = 3  OR APTHEAD.루틴구분 = 5 OR APTHEAD.루틴구분 = 11 OR APTHEAD.루틴구분 = 12 OR APTHEAD.루틴구분 = 28 OR APTHEAD.루틴구분 = 22) AND APTHEAD.업무구분 <> ?" &
                " AND (판매거래처코드 = ?" &
                " OR 거래처코드 = ?" &
                ") AND (APTHEAD.거래일자>=?" &
                ") AND (APTHEAD.거래일자<=?" &
                ")"
            거래어댑터 = New OleDb.OleDbDataAdapter(tmpSQL, DB연결)
            거래어댑터.SelectCommand.Parameters.AddWithValue("@업무구분", strDTP)
            거래어댑터.SelectCommand.Parameters.AddWithValue("@판매거래처코드", mCust)
            거래어댑터.SelectCommand.Parameters.AddWithValue("@거래처코드", mCust)
            거래어댑터.SelectCommand.Parameters.AddWithValue("@시작일자", byq)
            거래어댑터.SelectCommand.Parameters.AddWithValue("@종료일자", tmpDATE)

            Try
                ' A failed fill closes the connection and returns, and the preview form is not
                ' shown.
                거래어댑터.Fill(거래내역표)
            Catch e As Exception
                DB연결.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(e.Message)
                Exit Sub
            End Try

        Next i
        거래내역뷰 = New DataView(거래내역표)
        거래내역뷰.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting by date and then routine code puts same-day records in ascending routine order
        ' before the loop reads them.
        거래내역뷰.Sort = "거래일자, 루틴구분"

        If ck기간입금액_현재.Checked = True Then
            기간후입금액 = 0
            ' Records after the period end exist only because the end date was extended, and they
            ' count as payments in 당월매출액 and 기간후입금액 without being listed. The text comparison relies on
            ' DTOC producing dates that sort as text.
            거래내역뷰.RowFilter = "거래일자> '" & byr & "'"
            For j = 0 To 거래내역뷰.Count - 1
                행루틴구분 = 거래내역뷰(j)("루틴구분")
                행판매거래처 = 거래내역뷰(j)("판매거래처코드")
                행매입거래처 = 거래내역뷰(j)("매입거래처코드")
                행금액 = 거래내역뷰(j)("내금액")
                can = 거래내역뷰(j)("부가세")
                ' Routine 5 always counts; routine 11 counts only when the customer is the selling
                ' side, and 12 and 28 only when it is the buying side. Routine 11 adds VAT, so
                ' 100,000 plus 10,000 counts as 110,000, while the others count the amount alone.
                If (행루틴구분 = 5) Or (행루틴구분 = 11 And mCust = 행판매거래처) Or (행루틴구분 = 12 And mCust = 행매입거래처) Or (행루틴구분 = 28 And mCust = 행매입거래처) Then
                    If 행루틴구분 = 11 Then
                        ItemValue = 행금액 + can
                    Else
                        ItemValue = 행금액
                    End If
                    당월매출액 = 당월매출액 + ItemValue
                    기간후입금액 = 기간후입금액 + ItemValue
                End If
            Next j
            ' Narrows the view back to the period so the main loop sees no extended records.
            거래내역뷰.RowFilter = "거래일자 <= '" & byr & "' "
        End If


        For j = 0 To 거래내역뷰.Count - 1
            행거래일자 = 거래내역뷰(j)("거래일자")
            cab = 거래내역뷰(j)("일련번호")
            행루틴구분 = 거래내역뷰(j)("루틴구분")
            행판매거래처 = 거래내역뷰(j)("판매거래처코드")
            행매입거래처 = 거래내역뷰(j)("매입거래처코드")
            행상품코드 = 거래내역뷰(j)("상품코드")
            행단가 = 거래내역뷰(j)("내단가")
            행판매단가 = 거래내역뷰(j)("판매단가")
            행수량 = 거래내역뷰(j)("내수량")
            행금액 = 거래내역뷰(j)("내금액")
            can = 거래내역뷰(j)("부가세")
            행규격 = 거래내역뷰(j)("규격")
            행거래순번 = 거래내역뷰(j)("거래순번")
            행비고번호 = CType(NullToNum(거래내역뷰(j)("내비고")), Integer)

            ' Routines 1, 3 and 22 are the sales lines: 매출금액합계 sums amounts, 매출단가합계 sums unit prices and
            ' 매출부가세합계 sums VAT.
            If (행루틴구분 = 1) Or (행루틴구분 = 3) Or (행루틴구분 = 22) Then
                매출금액합계 = 매출금액합계 + 행금액 : 매출단가합계 = 매출단가합계 + 행단가 : 매출부가세합계 = 매출부가세합계 + can
                ' The merge key is the product code and the quantity, each padded to 10
                ' characters. Two rows for product 123 with quantity 2 and amount 2,000 each
                ' become one entry with quantity 2 and amount 4,000, keeping the first row's name
                ' and remark.
                k = StrASCAN(병합키, drSTR(행상품코드, 10) + drSTR(행수량, 10))
                If k = -1 Then
                    arrStrADD(병합키, drSTR(행상품코드, 10) + drSTR(행수량, 10))
                    arrStrADD(병합품명, NullToStr(거래내역뷰(j)("내품명")))
                    arrStrADD(병합비고, NullToStr(거래내역뷰(j)("내비고")))
                    arrStrADD(bzn, "")
                    arrDecADD(병합단가, 행단가)
                    arrDecADD(병합판매단가, 행판매단가)
                    arrDecADD(병합수량, 행수량)
                    arrDecADD(병합금액, 행금액)
                Else
                    병합단가(k) = 병합단가(k) + 행단가 : 병합판매단가(k) = 병합판매단가(k) + 행판매단가 : 병합금액(k) = 병합금액(k) + 행금액
                End If
                '--------------------------------------------------------
                If 양식번호 = 5 Then
                    ' Layout 5 also groups by date plus 행비고번호 padded to 10, keeping summed amount,
                    ' VAT and total in 상세목록.
                    tmpSTR2 = 행거래일자 & drSTR(행비고번호, 10)
                    k = altASCAN(상세목록, tmpSTR2)
                    If k = -1 Then
                        상세목록.Add(New Object() {tmpSTR2, 행금액, can, 행금액 + can})
                    Else
                        상세목록(k)(1) = 상세목록(k)(1) + 행금액
                        상세목록(k)(2) = 상세목록(k)(2) + can
                        상세목록(k)(3) = 상세목록(k)(3) + 행금액 + can
                    End If
                End If

                '--------------------------------------------------------

            End If

            ' Payment rows use the same rule as the extended-period check, and each one is queued
            ' in 비고목록 with its date, routine and value for the finishing routine.
            If (행루틴구분 = 5) Or (행루틴구분 = 11 And mCust = 행판매거래처) Or (행루틴구분 = 12 And mCust = 행매입거래처) Or (행루틴구분 = 28 And mCust = 행매입거래처) Then
                If (행루틴구분 = 11) Then
                    ItemValue = 행금액 + can
                Else
                    ItemValue = 행금액
                End If

                당월매출액 = 당월매출액 + ItemValue
                비고목록.Add(New Object() {행거래일자, 행루틴구분, ItemValue})
            End If
            ' Every sales row gets its own sheet row except on layouts 4 and 5; when cfgFWORK is
            ' 38, rows with product code 96 are left out.
            If ((행루틴구분 = 1) Or (행루틴구분 = 3) Or (행루틴구분 = 22)) And 양식번호 <> 4 And 양식번호 <> 5 And (cfgFWORK <> 38 Or (cfgFWORK = 38 And 행상품코드 <> 96)) Then

                With 인쇄창.fp.Sheets(0)
                    .RowCount = .RowCount + 1
                    L = .RowCount - 1
                    ' The item name in spFIELD picks the cell content, and Select Case runs only
                    ' the first Case that matches.
                    For M = 0 To 인쇄창.spFIELD.GetUpperBound(0)
                        If 인쇄창.spFIELD(M, 1) = "" Then
                            .Cells(L, M).HorizontalAlignment = CellHorizontalAlignment.Left
                        Else
                            .Cells(L, M).HorizontalAlignment = CellHorizontalAlignment.Right
                        End If
                        문자열 = 인쇄창.spFIELD(M, 0)
                        Select Case 문자열
                            Case "거래일자"
                                .Cells(L, M).Text = YEAR4(행거래일자)
                            Case "일자"
                                .Cells(L, M).Text = STRT(행거래일자, "-", "")
                            Case "상품코드"
                                .Cells(L, M).Text = 행상품코드
                            Case "대분류"
                                .Cells(L, M).Text = F대분류명(DB연결, 거래내역뷰(j)("상품코드"), 0)
                            Case "품명"
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("내품명"))
                            Case "비고"
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("내비고"))
                            Case "순번"
                                출력순번 = 출력순번 + 1
                                .Cells(L, M).Text = drSTR(출력순번, 4)
                            Case "규격", "규격명"
                                .Cells(L, M).Text = 행규격
                            Case "단가"
                                .Cells(L, M).Text = TRA(행단가, xxPICEA)
                            Case "판매단가"
                                .Cells(L, M).Text = TRA(행판매단가, xxPICEA)
                            Case "수량"
                                .Cells(L, M).Text = TRA(행수량, xxPICPR)
                            Case "금액"
                                .Cells(L, M).Text = TRG(행금액, xxPICGUM)
                            Case "부가세"
                                .Cells(L, M).Text = TRG(can, xxPICGUM)
                            Case "계산서금액"
                                .Cells(L, M).Text = TRG(행금액 + can, xxPICGUM)
                            Case "규격"
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("규격"))
                            Case "규격2"
                                str출력값조정 = Split(행규격, "/", , vbBinaryCompare)
                                ReDim Preserve str출력값조정(2)
                                .Cells(L, M).Text = str출력값조정(1)
                            Case "사이즈"
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("규격1"))
                            Case "속성"
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("규격2"))
                            Case "순번"
                                출력순번 = 출력순번 + 1
                                .Cells(L, M).Text = drSTR(출력순번, 4)
                            Case "규격1", "규격2", "규격3"
                                ' The spec text is split on "/" and the array is padded to three
                                ' slots, so "A4/80g" gives "A4", "80g" and an empty third part.
                                str출력값조정 = Split(행규격, "/", , vbBinaryCompare)
                                ReDim Preserve str출력값조정(2)
                                Select Case 문자열
                                    Case "규격1"
                                        .Cells(L, M).Text = str출력값조정(0)
                                    Case "규격2"
                                        .Cells(L, M).Text = str출력값조정(1)
                                    Case "규격3"
                                        .Cells(L, M).Text = str출력값조정(2)
                                End Select
                            Case "구분"
                                .Cells(L, M).Text = STRT(행거래일자, "-", "")
                            Case "순번"
                                .Cells(L, M).Text = TRA(NullToNum(거래내역뷰(j)("매출액")), xxPICPR)
                            Case "순번"
                                .Cells(L, M).Text = TRA(NullToNum(거래내역뷰(j)("전잔고")), xxPICPR)
                            Case "순번"
                                .Cells(L, M).Text = TRA(NullToNum(거래내역뷰(j)("입금액")), xxPICPR)
                            Case "순번"
                                .Cells(L, M).Text = TRA(NullToNum(거래내역뷰(j)("후잔고")), xxPICPR)
                            Case "전표번호", "No"
                                ' F자유규격 returns a pair; element 0 fills the 전표번호 column and
                                ' element 1 fills the No column.
                                tmpSTR = NullToStr(거래내역뷰(j)("전표번호"))
                                tmpSTR2 = 행규격
                                If 문자열 = "전표번호" Then
                                    .Cells(L, M).Text = MainUt.F자유규격(tmpSTR, tmpSTR2)(0)
                                Else
                                    .Cells(L, M).Text = MainUt.F자유규격(tmpSTR, tmpSTR2)(1)
                                End If
                            Case "이미지길이"
                                calLENGTH = CType(NullToNum(거래내역뷰(j)("내비고")), Integer)
                                .Cells(L, M).Text = MainUt.Ea2Box(calLENGTH, 행단가, True)
                            Case "이미지"
                                .Cells(L, M).Text = TRA(ItemRead("작업칼라", (행상품코드)), xxPICPR)
                            Case "용지색"
                                .Cells(L, M).Text = TRA(ItemRead("용지색", (행상품코드)), xxPICPR)
                            Case "지질"
                                .Cells(L, M).Text = TRA(ItemRead("지질", (행상품코드)), xxPICPR)
                            Case "평량"
                                .Cells(L, M).Text = TRA(ItemRead("평량", (행상품코드)), xxPICPR)
                            Case "판형"
                                .Cells(L, M).Text = TRA(ItemRead("판형", (행상품코드)), xxPICPR)
                            Case "인쇄도수"
                                .Cells(L, M).Text = TRA(ItemRead("인쇄도수", (행상품코드)), xxPICPR)
                            Case SaName("로트")
                                .Cells(L, M).Text = NullToStr(거래내역뷰(j)("로트"))
                            Case "제작사양"
                                .Cells(L, M).Text = KSTR2(행루틴구분, 행단가)
                            Case "전표비고"
                                .Cells(L, M).Text = GTIT전표비고(cbq, YEAR4(행거래일자), cab, 행루틴구분, 행판매거래처, "")

                        End Select
                    Next M
                End With
            End If

        Next j
        '---------------------------------------------------


        기말미수액 = CUSTJAN_DATE(DB연결, byr, , mCust)
        ' 전월말일자 is the day before the period start, so 전월미수액 is the balance carried into the period
        ' and 기말미수액 is the balance at its end; a period starting on the 1st reads the last day of
        ' the previous month.
        전월말일자 = DTOC(CTOD(YEAR4(byq)).AddDays(-1))
        전월미수액 = CUSTJAN_DATE(DB연결, 전월말일자, , mCust)
        DB연결.Close()

        ' The finishing routine depends on the layout: layouts 1 to 3 and 6 use F표준, while 5 and 7
        ' use their own routines.
        Select Case 양식번호
            Case 4
                F유통밴드()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            Case 5
                F태성바인텍(3)
            Case 7
                F대용라벨(False)
            Case Else
                F표준()
        End Select
        Me.Cursor = Cursors.Arrow

        ' The preview opens inside the main MDI window unless the 상단막대출력 setting is non-zero, in
        ' which case it opens as its own window.
        If cfg숫자("출력디폴트", "상단막대출력") = 0 Then
            인쇄창.MdiParent = config.n메인폼
        End If


        인쇄창.Show()



    End Sub


End Class
