Imports dz.viewUtil
Partial Public Class ITEMLISTpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the stock report sheet. It first resolves the branch selection and the column layout,
    ''' then loads the item rows and separate stock tables over one OleDb connection: head-office
    ''' stock into dt본사재고, branch stock into dt매장재고, box stock into dt박스재고, and supplier prices plus a second
    ''' head-office set into dt발가 and dt본사현재고. Each item row is matched to those tables by itemid through
    ''' sorted DataView lookups to total its quantities. The item is then filtered by the checkbox
    ''' options and written column by column, following the layout codes held in vxitemddd. Rows
    ''' flagged in 삭제체크P are removed, totals are added by P합계표시, and is출력완료 is set only when the run
    ''' reaches its end with rows left.
    ''' </summary>
    Private Sub F재고보고서()

        ' These hold stock, book and available quantities divided by 소요량. They are reset for each
        ' item, set only when its 소요량 is positive, and feed the 재고박스, 장부박스 and 가용박스 columns.
        Dim xdrOCS As Decimal, xdocr As Decimal, xdocc As Decimal
        ' nu marks that a column case has already written its cell text itself, so the generic
        ' write after the Select is skipped; it is set back to False straight after that check.
        Dim xsql As String, vxap0i As Object, xbigo As Boolean, nu As Boolean

        ' n지점구분 is tested straight after this call. A value of -1 ends the report with the cursor
        ' restored and the buttons reset, before any connection is opened. Later code reads n지점구분 as
        ' 1 (head office), 2 (branches) or 3 (both).
        a지점목록 = x지점고정.JIGARR만들기(lst지점, n지점구분, rd본사.Checked, rd지점.Checked, False)
        If n지점구분 = -1 Then
            Me.Cursor = Cursors.Arrow
            F버튼설정(False)
            Exit Sub
        End If

        ' a보고서양식 is the layout table for report kind n작업구분. Row 0 column 0 holds the default layout
        ' string; rows from 1 upward describe selectable columns, with column 1 the heading,
        ' column 2 the case code, and columns 4 and 5 copied into spFIELD.
        a보고서양식 = FreeFormUtil.F004_재고보고서(n작업구분)

        Dim xjiggu As Decimal, xjigjuu As Decimal, xjigjus As Decimal, xjigggse As Decimal, xjigjuse As Decimal
        Dim xitemaddr As String, xbigyo As Boolean, xbigyo1 As Boolean
        Dim vxap0 As Integer, i As Integer, xcol As Integer, xc As Integer, xi As Integer
        ' Rows 1 to xprintdd mirror the chosen a보고서양식 rows: index 0 is the zero-based source row, 1
        ' the heading, 2 the case code, 4 the format and 5 the spFIELD column-2 entry. Row 0 and
        ' index 3 are not filled here.
        Dim vxitemddd(a보고서양식.GetUpperBound(0), 5) As Object          '변환된 포맷을 배열로 만들어서 프로그램 코딩 처리용
        ' n작업구분 4 and 5 choose their own window title, config section names (s제목설정키, s폭디폴트) and font
        ' default; every other n작업구분 uses the branch-style names. s보고서명 serves both as the config key
        ' for the saved layout and as the key for F항목변경값불러오기.
        If n작업구분 = 4 Then
            Me.Text = "[콜센타]" & DECLAR.JIGO
            s보고서명 = "[콜센타]" & DECLAR.JIGO & " 내역"
            s제목설정키 = "콜센타"
            s폭디폴트 = "콜센타바코드"
            s폰트디폴트 = util.ASPACE("  매출P", 20) + "Event"
        ElseIf n작업구분 = 5 Then
            Me.Text = "[흑자점]" & DECLAR.JIGO
            s보고서명 = "[흑자점]" & DECLAR.JIGO & " 내역"
            s제목설정키 = "흑자점"
            s폭디폴트 = "흑자점바코드"
            s폰트디폴트 = util.ASPACE("  매출P", 20) + "Event"
        Else
            Me.Text = DECLAR.JIGO
            s보고서명 = "지점별_" & DECLAR.JIGO & " 내역"
            s제목설정키 = "본사지점"
            s폭디폴트 = "바코드"
            s폰트디폴트 = util.ASPACE("  매출P", 20) + DECLAR.EAKIND
        End If

        ' The layout string keeps the column count in its first two characters, followed by one
        ' three-digit a보고서양식 row number per column starting at position 4. For example, "03001005012"
        ' gives 3 columns taken from a보고서양식 rows 1, 5 and 12.
        Dim output As String = s보고서명
        Dim dos As String = util.cfgRead(output, a보고서양식(0, 0), "")
        ' The saved layout is ignored in 결산 mode, or when its leading count reads as zero; the
        ' default layout in a보고서양식(0,0) is used instead.
        If (config.MAINWORK = "결산" Or util.drVAL(util.SUBS(dos, 1, 2), True) = 0) Then
            dos = a보고서양식(0, 0)
        End If
        Dim xprintdd As Integer = CInt(util.drVAL(util.SUBS(dos, 1, 2), True))
        ' CHK_FORM checks the count against a보고서양식's upper bound and the layout string; a failed
        ' check stops the report before anything is built.
        If FreeFormUtil.CHK_FORM(xprintdd, a보고서양식.GetUpperBound(0), dos, "") = False Then
            Me.Cursor = Cursors.Arrow
            F버튼설정(False)
            Exit Sub
        End If
        ' NewFreeForm may rewrite dos before it is parsed, but the column count stays the one read
        ' above.
        dos = FreeFormUtil.NewFreeForm(xprintdd, dos)
        For i = 1 To xprintdd
            xcol = CInt(util.drVAL(util.SUBS(dos, (i - 1) * 3 + 4, 3), True))
            vxitemddd(i, 0) = xcol - 1
            vxitemddd(i, 1) = a보고서양식(xcol, 1)
            ' When a row has no case code, its heading is used as the code, so the Select Case
            ' below matches on the heading text.
            vxitemddd(i, 2) = util.StrIF(a보고서양식(xcol, 2) = "", a보고서양식(xcol, 1), a보고서양식(xcol, 2))    '추가한다
            vxitemddd(i, 4) = a보고서양식(xcol, 4)
            vxitemddd(i, 5) = a보고서양식(xcol, 5)
        Next


        ' The print form is added to config.al독립폼 with an empty companion value before it is set
        ' up.
        frm인쇄 = New frmPRINT
        config.al독립폼.Add(New Object() {frm인쇄, ""})
        ' spFIELD has one row per report column and five entries per row. The first column's entry
        ' 1 is always left empty whatever its layout format, and entry 3 is not set here.
        frm인쇄.spFIELD = New String(xprintdd - 1, 4) {}
        For i = 1 To xprintdd
            frm인쇄.spFIELD(i - 1, 0) = vxitemddd(i, 1)
            If i = 1 Then
                frm인쇄.spFIELD(i - 1, 1) = ""
            Else
                frm인쇄.spFIELD(i - 1, 1) = vxitemddd(i, 4)
            End If
            frm인쇄.spFIELD(i - 1, 2) = vxitemddd(i, 5)
            frm인쇄.spFIELD(i - 1, 4) = vxitemddd(i, 0)
        Next


        frm인쇄.F항목변경값불러오기(s보고서명, 0)
        ' spEXTEND passes named settings to the print form as name/value pairs.
        frm인쇄.spEXTEND = New String(,) {{"__합계값컬럼지정", ""}, {"내역확대변경", 0}}

        ' The window title comes from the s제목설정키 config section when one is set. Otherwise it is this
        ' form's title passed through STRT to drop 재고.
        If util.cfgRead(s제목설정키, "", "") <> "" Then
            frm인쇄.Text = util.TRIM(util.cfgRead(s제목설정키, "", ""))
        Else
            frm인쇄.Text = util.STRT(Me.Text, "재고", "")
        End If

        frm인쇄.Title = frm인쇄.Text
        ' s폭디폴트 and s폰트디폴트 were chosen by n작업구분 above and act as the width and font defaults of the print
        ' form.
        frm인쇄.c환경폭디폴트 = s폭디폴트            '보고서 폭 결정 case
        frm인쇄.c환경폰트디폴트 = s폰트디폴트        '글자 폰트 크기
        ' fp정의 is called before any pos lookup below, since every column position is later found
        ' through frm인쇄.pos and frm인쇄.pos체크.
        frm인쇄.fp정의(True, True)
        ' NTXITEM turns the sort choice and range into four strings: the select field list, the
        ' ordering/label text, a condition carrying " order by ", and a value text used in the
        ' subtitle.
        Dim vxtemp() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        Dim vxtempvalueAET1, vxconditionAET1, vxitemaET1, vxlabelAET1, xFLDCHR As String, vxLNX As Integer

        vxitemaET1 = vxtemp(0)
        vxlabelAET1 = vxtemp(1)
        vxconditionAET1 = vxtemp(2)
        vxtempvalueAET1 = vxtemp(3)
        ' xFLDCHR becomes the bare sort field: " order by " is removed and everything from "desc"
        ' on is cut off, using drAT's position. For example, " order by 이름" gives "이름". The field
        ' is later read from each item row for the first report column.
        xFLDCHR = util.STRT(vxconditionAET1, " order by ", "")
        vxLNX = util.drAT("desc", xFLDCHR, False)
        If vxLNX > 0 Then xFLDCHR = util.drLEFT(xFLDCHR, vxLNX - 1)
        ' With no sort field, subtotals are switched off. A 매출 sort keeps subtotals but sets the
        ' grouping length to 0. tb소계 is the prefix length used to cut the first column's text.
        If xFLDCHR.ToLower = "" Then
            ck소계.Checked = False
            tb소계.Text = 0
        ElseIf xFLDCHR.ToLower = "매출" Then
            tb소계.Text = 0
        End If

        ' The subtitle has three lines: a current-time or stock-date prefix with the branch name
        ' text, the sort range description, and s거래처명.
        If ck재고일자적용.Checked = False Then
            frm인쇄.SubTitle = New String() {"현재시점의" & ItemUT.JIG_NAME_PR(n지점구분, a지점목록), MainUt.P정렬범위(vxtempvalueAET1, tb품목시작범위.Text, tb품목끝범위.Text, True, True), s거래처명}
        Else
            frm인쇄.SubTitle = New String() {util.DTOC4(dt재고일자.Value, False) & "의" & ItemUT.JIG_NAME_PR(n지점구분, a지점목록), MainUt.P정렬범위(vxtempvalueAET1, tb품목시작범위.Text, tb품목끝범위.Text, True, True), s거래처명}
        End If


        ' One decoder object is reused for all rows; 홈쇼핑P and 샵연동P call Decoding on each row's 비고1
        ' before reading it.
        Dim I바코드번호 As New ITEM_CODE4

        ' This one connection serves every query and every per-item ItemUT call below. The Finally
        ' closes it on every exit; the normal path already closes it after the item loop.
        Dim xconn As New OleDb.OleDbConnection(config.ConnStr), xadpt As OleDb.OleDbDataAdapter
        xconn.Open()
        Try
        Dim xitemdbdt As New DataTable
        ' The movement-history table is loaded only for the 사이닉스 database and only when a 매출P
        ' column exists. It is sorted by itemid so that Find works later. Otherwise xitemdbdt
        ' stays empty and the book-quantity override in the loop never runs.
        If config.XDB = "사이닉스" Then
            If frm인쇄.pos("매출P", False) > -1 Then
                Try
                    xsql = F이동이력CASE_상품이력SQL(dt재고일자.Value)
                    xadpt = New OleDb.OleDbDataAdapter(xsql, xconn)
                    xadpt.Fill(xitemdbdt)
                    xitemdbdt.DefaultView.Sort = "itemid asc"
                Catch ex As Exception
                    F버튼설정(False)
                    MsgBox(ex.Message & vbCrLf & "query = " & xsql, MsgBoxStyle.Critical, "(F출력_매입매출)외판상품 데이터 Query오류")
                    Exit Sub
                End Try
            End If
        End If

        ' Sort option 12 with cfgFWORK 38 selects rows whose first NTXITEM string lies between the
        ' bounds in the second. Every other case selects IR, INDEX5 and the field list from
        ' itembase, ordered by the label text.
        If cb품목정렬.SelectedIndex + 1 = 12 And config.cfgFWORK = 38 Then
            '12.제조일자 , 13.유통기한
            xsql = " select  * from itembase where BETWEEN(" & vxitemaET1 & ",'" & vxlabelAET1 & "') group by itemid asc "
        Else
            xsql = "Select T1.IR, T1.INDEX5," & vxitemaET1 & " from itembase T1  order by " & vxlabelAET1
        End If


        xadpt = New OleDb.OleDbDataAdapter(xsql, xconn)
        Dim itemdata As New DataTable, itemdv As DataView
        Try
            xadpt.Fill(itemdata)
        Catch ex As Exception
            F버튼설정(False)
            MsgBox(ex.Message & vbCrLf & "query = " & xsql, MsgBoxStyle.Critical, "(F출력_재고보고서)상품정보 데이터 Query오류")
            Exit Sub
        End Try
        ' The loop counts rows in itemdata but reads them through this view, so rows come out in
        ' the view's sort order. CurrentRows on a freshly filled table keeps both counts the same.
        itemdv = New DataView(itemdata)             'view선언
        itemdv.RowStateFilter = DataViewRowState.CurrentRows
        If cb품목정렬.SelectedIndex + 1 = 12 And config.cfgFWORK = 38 Then
        Else
            ' Under sort option 12 with cfgFWORK 38 the view keeps the query's order; otherwise it
            ' is sorted by the condition text with " order by " removed.
            itemdv.Sort = util.STRT(vxconditionAET1, " order by ", "")
        End If


        ' The selected branch values are joined with commas for the SQL IN list and for the price
        ' lookups; a지점목록 {"3","7"} gives "3,7" after the trailing comma is cut.
        Dim xjigumjongstr As String = ""
        For i = 0 To a지점목록.Length - 1
            xjigumjongstr += a지점목록(i) & ","
        Next i
        xjigumjongstr = util.drLEFT(xjigumjongstr, (xjigumjongstr.Length - 1))

        ' The first two characters of the clock date, or of the stock date when that is applied,
        ' are appended to DECLAR.지정단가 to name the branch table to read.
        Dim xworkgogstr As String = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
        If ck재고일자적용.Checked = True Then
            xworkgogstr = util.drLEFT(util.DTOC(dt재고일자.Value, False, 0), 2)
        End If

        ' Head-office stock goes into dt본사재고. n지점구분 2 skips the calculation and leaves dt본사재고 empty, and
        ' the loop reads dt본사재고 only when n지점구분 is 1 or 3.
        dt본사재고 = New DataTable
        Dim x본사재고 As New C본사재고(dt본사재고)
        If n지점구분 <> 2 Then
            If ck재고일자적용.Checked = True Then x본사재고.ddate조건 = util.DTOC(dt재고일자.Value, False, 0)
            x본사재고.F본사현재고산출(xconn)
        End If

        If n지점구분 = 2 Or n지점구분 = 3 Then
            If ck재고일자적용.Checked = True Then
                ' If no table for the stock date's period is listed in config.x전체테이블, the period
                ' falls back to the clock date's, so the query always names a listed period.
                xbigyo1 = util.StrASCAN(config.x전체테이블, DECLAR.지정단가 & xworkgogstr) > -1
                If xbigyo1 = False Then xworkgogstr = util.drLEFT(util.DTOC(config.x가상시계, False, 0), 2)
            End If
            ' Only 바코드 and ITEM are selected here. The sal_in1, sal_sal1, sal_sum1 and sal_set1
            ' columns that the loop reads from dt매장재고 are supplied by F지점현재고산출 on the same table.
            xadpt = New OleDb.OleDbDataAdapter("select 바코드,ITEM " & " from " & DECLAR.지정단가 & xworkgogstr &
                                               " where  item in (" & xjigumjongstr & ")", xconn)
            dt매장재고 = New DataTable
            xadpt.Fill(dt매장재고)
            Dim svsvtemp As New C매장재고(dt매장재고)
            If ck재고일자적용.Checked = True Then svsvtemp.ddate조건 = util.DTOC(dt재고일자.Value, False, 0)
            svsvtemp.F지점현재고산출(xconn, xjigumjongstr)
        End If
        ' Box stock is used only when cfgFJUNINP5 is 5. Carried-over stock is loaded first, then
        ' slips are applied, both into dt박스재고 with the optional date limit.
        If config.cfgFJUNINP5 = 5 Then
            dt박스재고 = New DataTable
            Dim x박스재고 As New C박스재고(dt박스재고, n지점구분, a지점목록)
            If ck재고일자적용.Checked = True Then x박스재고.ddate조건 = util.DTOC(dt재고일자.Value, False, 0)   '재고일자 조건에 따라 일자조건 부여
            x박스재고.new이월재고호출(xconn)
            x박스재고.new재고전표처리(xconn)
            dt박스재고.DefaultView.Sort = "바코드"
        End If
        ' Supplier prices (발가, 매입p1) and a second head-office stock set (dt본사현재고 through x본사현재고) are
        ' loaded only when a 매출P or 발주P column exists. The 매출단위 case looks up both by itemid.
        If frm인쇄.pos("매출P", False) > -1 Or frm인쇄.pos("발주P", False) > -1 Then
            xsql = "select itemid, 매출p1 as 발가, 발주p as 매입p1 from 거래처물품 where greaterthan(전표번호,0) order by itemid desc"
            dt발가 = New DataTable
            xadpt = New OleDb.OleDbDataAdapter(xsql, xconn)
            xadpt.Fill(dt발가)
            dt발가.DefaultView.Sort = "itemid desc"

            dt본사현재고 = New DataTable
            x본사현재고 = New C본사재고(dt본사현재고)
            If ck재고일자적용.Checked = True Then x본사현재고.ddate조건 = util.DTOC(dt재고일자.Value, False, 0)
            x본사현재고.F본사현재고산출(xconn)
        End If

        ' xoksaleimposible is passed to the ItemUT price calls and checked after each one; when
        ' set, the row is flagged in 삭제체크P and that cell is blanked.
        Dim xoksaleimposible As Boolean = False
        PBar1.Maximum = itemdata.Rows.Count
        n진행값 = 0
        Me.Cursor = Cursors.Arrow
        ' The sheet gets one row per item in advance and is trimmed to the written count after the
        ' loop.
        frm인쇄.fpS.RowCount = itemdata.Rows.Count
        Dim i_s As Integer = -1
        ' dt매장재고 must be sorted by item so that Find returns the first row of an item and the forward
        ' scan in the loop meets all of that item's rows together.
        If n지점구분 = 2 Or n지점구분 = 3 Then dt매장재고.DefaultView.Sort = "item asc"

        Dim xjchr As Integer, xsaleprc As Decimal, xsalega As Decimal, xjison As Decimal
        Dim pos발수량 As Decimal, pos출수량 As Decimal, X본사입고재고 As Decimal, X본사출고재고 As Decimal
        Dim xsineungsaleprc As Decimal, xtsinebunyamaeip As Decimal, xitemsupgo As Decimal
        Dim avxv() As Decimal, xE8n As String
        Dim cx총수량 As Decimal, xgograz As Decimal, xgogskf As Integer, xbosumke As Integer, xboxprd As Integer
        Dim xbaljuchk As Boolean, xczto As String, xjichultAssso As String, xacctday As String, cjs As String

        ' Each pass handles one item: it gathers quantities, applies the filters, and writes one
        ' sheet row if the item passes.
        For vxap0 = 0 To itemdata.Rows.Count - 1
            n진행값 += 1
            With itemdv.Item(vxap0)
                xjchr = CInt(.Item("itemid"))
                ' All per-item totals are reset here, because the branch and box steps below add
                ' onto them.
                xsaleprc = 0
                pos출수량 = 0
                pos발수량 = 0
                xjison = 0
                xsalega = 0
                X본사입고재고 = 0
                X본사출고재고 = 0
                xsineungsaleprc = 0
                xtsinebunyamaeip = 0
                ' n지점구분 1 or 3: book (xjison) and branch-out (xsalega) come from the item row's in1
                ' and in2. Head-office in, out and stock (xsaleprc) come from the dt본사재고 row matched
                ' by itemid; with no match they stay 0.
                If n지점구분 = 1 Or n지점구분 = 3 Then
                    xjison = CDec(.Item("in1"))
                    xsalega = CDec(.Item("in2"))
                    Dim ivwjr = dt본사재고.DefaultView
                    xc = ivwjr.Find(xjchr)
                    If xc > -1 Then
                        X본사입고재고 = util.NullToNum(ivwjr(xc).Item("b_in1"))
                        X본사출고재고 = util.NullToNum(ivwjr(xc).Item("b_sal1"))
                        xsaleprc = CDec(ivwjr(xc).Item("b_sum1"))
                    End If
                End If
                ' n지점구분 2 or 3 adds branch rows for this item, counting only rows whose 바코드 is in
                ' a지점목록. With rows (5,"3"), (5,"7"), (6,"3") and a지점목록 {"3"}, item 5 adds only the
                ' first row, and the scan stops at item 6. Under n지점구분 3 these add onto the
                ' head-office figures.
                If n지점구분 = 2 Or n지점구분 = 3 Then
                    Dim ivws2 = dt매장재고.DefaultView
                    xc = ivws2.Find(xjchr)
                    If xc > -1 Then
                        For xi = xc To ivws2.Count - 1
                            If Not ivws2(xi).Item("item") = xjchr Then Exit For
                            If Array.IndexOf(a지점목록, ivws2(xi).Item("바코드")) > -1 Then
                                X본사입고재고 += util.NullToNum(ivws2(xi).Item("sal_in1"))
                                xsaleprc += util.NullToNum(ivws2(xi).Item("sal_sal1"))
                                xjison += util.NullToNum(ivws2(xi).Item("sal_sum1"))
                                xsalega += util.NullToNum(ivws2(xi).Item("sal_set1"))
                            End If
                        Next
                    End If
                End If
                ' Box rows count toward in/out quantities by n지점구분: 1 takes rows with 구분자 0, 2 takes
                ' rows from selected branches, 3 takes either.
                If config.cfgFJUNINP5 = 5 Then
                    Dim ivwdsz = dt박스재고.DefaultView
                    xc = ivwdsz.Find(xjchr)
                    If xc > -1 Then
                        For xi = xc To ivwdsz.Count - 1
                            If Not ivwdsz(xi).Item("item") = xjchr Then Exit For
                            Select Case n지점구분
                                Case 1
                                    xbigo = util.BooIF(ivwdsz(xi).Item("구분자") = 0, True, False)
                                Case 2
                                    xbigo = util.BooIF(Array.IndexOf(a지점목록, ivwdsz(xi).Item("바코드")) > -1, True, False)
                                Case 3
                                    xbigo = util.BooIF(ivwdsz(xi).Item("구분자") = 0 Or Array.IndexOf(a지점목록, ivwdsz(xi).Item("바코드")) > -1, True, False)
                            End Select
                            If xbigo = True Then
                                pos발수량 += util.NullToNum(ivwdsz(xi).Item("in1"))
                                pos출수량 += util.NullToNum(ivwdsz(xi).Item("sal1"))
                            End If
                        Next
                    End If
                End If

                ' Items with id상태 99 always show zero stock and zero box out, whatever was
                ' gathered.
                If .Item("id상태") = 99 Then
                    xsaleprc = 0
                    pos출수량 = 0
                End If
                ' When history was loaded, its 매출p1 for the item replaces the book quantity
                ' gathered above.
                If xitemdbdt.Rows.Count > 0 Then
                    If frm인쇄.pos("매출P", False) > -1 Then
                        xc = xitemdbdt.DefaultView.Find(xjchr)
                        If xc > -1 Then
                            xjison = CDec(xitemdbdt.DefaultView.Item(xc).Item("매출p1"))
                        End If
                    End If
                End If

                ' xbigyo decides whether the item is printed. Each filter below runs only while it
                ' is still True, so the first failing filter drops the item.
                xbigyo = True
                If xbigyo = True Then
                    xbigyo = MainUt.PART_FOUND(xjchr, CInt(.Item("찜품코드")))
                End If
                If xbigyo = True Then
                    ' Report kind 26 keeps only items whose book quantity is above stock.
                    If n작업구분 = 26 Then
                        If xjison <= xsaleprc Then xbigyo = False
                    End If
                End If
                If xbigyo = True Then
                    If ck이름없는.Checked = False Then
                        If .Item("이름") <> "" Then
                            xbigyo = True
                        Else
                            xbigyo = False
                        End If
                    End If
                End If
                ' With minus stock included, only zero stock is dropped; without it, zero and
                ' negative stock are dropped. 재고없는품목출력 turns both tests off.
                If ck마이너스재고포함.Checked = True Then
                    If xbigyo = True Then
                        If ck재고없는품목출력.Checked = False Then
                            If xsaleprc = 0 Then xbigyo = False
                        End If
                    End If
                Else
                    If xbigyo = True Then
                        If ck재고없는품목출력.Checked = False Then
                            If xsaleprc <= 0 Then xbigyo = False
                        End If
                    End If
                End If
                If xbigyo = True Then
                    If ck제외.Checked = False Then
                        If util.NullToStr(.Item("제외")) = "Y" Then xbigyo = False
                    End If
                End If

                If xbigyo = True Then
                    If ck099자유품목제외.Checked = True Then
                        If .Item("id상태") <> 99 Then xbigyo = True Else xbigyo = False
                    End If
                End If

                ' Special prices are fetched only when their columns exist. With 미등록품목출력
                ' unchecked, a zero 실매출단가 or a zero 매출마진 value drops the item.
                If xbigyo = True Then
                    If (frm인쇄.pos체크("실매출단가P", True) > -1) Or
                       (frm인쇄.pos체크("매출마진P", True) > -1) Then
                        avxv = ItemUT.P특별단가(xconn, xjchr, n거래처코드, xoksaleimposible)
                        xsineungsaleprc = avxv(0)
                        xtsinebunyamaeip = avxv(1)
                        If ck미등록품목출력.Checked = False Then
                            If frm인쇄.pos체크("실매출단가P", True) <> -1 Then
                                If xsineungsaleprc = 0 Then
                                    xbigyo = False
                                Else
                                    xbigyo = True
                                End If
                            End If
                            If frm인쇄.pos체크("매출마진P", True) <> -1 Then
                                If xtsinebunyamaeip = 0 Then
                                    xbigyo = False
                                End If
                            End If
                        End If
                    End If

                End If

                ' i_s counts only written rows, so dropped items leave no gaps in the sheet.
                If xbigyo Then
                    i_s += 1
                    If cb품목정렬.SelectedIndex + 1 = 12 And config.cfgFWORK = 38 Then
                        xitemaddr = util.SUBS(util.NullToStr(.Item("비고1")), 721, 40)
                    Else
                        xitemaddr = util.NullToStr(.Item(xFLDCHR))
                    End If
                    ' The first column shows the sort field's value, cut to tb소계 characters when
                    ' that is positive. With tb소계 2, "AB123" becomes "AB".
                    frm인쇄.fpS.Cells(i_s, frm인쇄.pos("번호_명칭", True)).Text = util.StrIF(tb소계.Text <= 0, xitemaddr, util.drLEFT(xitemaddr, CInt(tb소계.Text)))

                    frm인쇄.fpS.Cells(i_s, frm인쇄.pos("공란P", True)).Value = 0
                    ' 본사입출고 is head-office in quantity minus out quantity.
                    xjigggse = X본사입고재고 - X본사출고재고
                    ' Available stock is book minus stock, floored at zero; book 10 with stock 12
                    ' gives -2, shown as 0.
                    xjigjuse = xjison - xsaleprc        '장부재고(가용재고)
                    xjigjuse = IIf(xjigjuse > 0, xjigjuse, 0)
                    xitemsupgo = CDec(util.drVAL(.Item("in1"), True))
                    ' For 대분류명 containing 대분류경과별도계상 the conversions multiply by the item's in1
                    ' directly; otherwise the product is divided by 1000. Stock 250 with in1 4
                    ' gives 1000 or 1.
                    If util.drAT("대분류경과별도계상", .Item("대분류명").Trim(), False) > 0 Then
                        xjiggu = xsaleprc * xitemsupgo
                        xjigjuu = xjison * xitemsupgo
                        xjigjus = xjigjuse * xitemsupgo
                    Else
                        xjiggu = xsaleprc * xitemsupgo / 1000
                        xjigjuu = xjison * xitemsupgo / 1000
                        xjigjus = xjigjuse * xitemsupgo / 1000
                    End If

                    xE8n = ""
                    xdrOCS = 0 : xdocr = 0 : xdocc = 0
                    ' Box figures and the Ea2Box text are computed only when 소요량 is positive, so
                    ' no division by zero happens here.
                    If .Item("소요량") > 0 Then
                        xdrOCS = xsaleprc / .Item("소요량")
                        xdocr = xjison / .Item("소요량")
                        xdocc = xjigjuse / .Item("소요량")
                        xE8n = MainUt.Ea2Box(.Item("소요량"), xsaleprc, True, 0, 0, False)
                    End If

                    ' Each report column is filled according to its case code in vxitemddd(i, 2),
                    ' and column i writes to sheet column i - 1.
                    For i = 1 To xprintdd
                        ' A code containing "!" names an item-row column directly; the column name
                        ' starts two characters after the "!", and a null value becomes an empty
                        ' string.
                        xc = util.drAT("!", CStr(vxitemddd(i, 2)), False)
                        If CDbl(xc) > 0 Then
                            vxap0i = util.chkNull(.Item(util.SUBS(CStr(vxitemddd(i, 2)), xc + 2, 10000000)), "")
                            Select Case vxitemddd(i, 2).ToString   '추가한다
                                Case "사이즈"
                                    If util.cfg숫자("사이즈격자P", "2", "") = 1 Then vxap0i = ""
                                ' 제품사이즈 shows 사이즈高 and appends "*value)" only when the read value
                                ' is a positive number.
                                Case "제품사이즈"
                                    vxap0i = util.NullToStr(.Item("사이즈高")) & util.StrIF(util.drVAL(CStr(vxap0i), True) > 0, "*" & vxap0i & ")", "")

                            End Select

                        Else
                            Select Case vxitemddd(i, 2).ToString   '추가한다
                                Case "소비자가"
                                    nu = True
                                    vxap0i = util.NullToNum(.Item("ec2"))
                                    frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, config.xxPICEA, "원", -1, -1)
                                ' Total units start from stock. When 소요량 is positive, box count
                                ' times 소요량 is added; otherwise stock is multiplied by 발가 and box
                                ' count is added. Stock 7, 소요량 12, box 2 gives 31; 발가 3 instead
                                ' gives 23. With both factors zero, stock is shown as is.
                                Case "매출단위", "매출단위전표"
                                    cx총수량 = xsaleprc
                                    xgogskf = Convert.ToInt32(util.NullToNum(.Item("소요량")))
                                    xgograz = 0
                                    xbosumke = 0
                                    xboxprd = Convert.ToInt32(util.NullToNum(.Item("box입수량")))
                                    ' Both lookups are keyed by the item's itemid;
                                    ' when no match is found, the box count or 발가 stays 0.
                                    xc = dt본사현재고.DefaultView.Find(xjchr)
                                    If xc > -1 Then xgograz = util.NullToNum(dt본사현재고.DefaultView.Item(xc).Item("box"))
                                    xc = dt발가.DefaultView.Find(xjchr)
                                    If xc > -1 Then xbosumke = Convert.ToInt32(util.NullToNum(dt발가.DefaultView.Item(xc).Item("발가")))
                                    If xgogskf = 0 And xbosumke = 0 Then
                                        If vxitemddd(i, 2).ToString = "매출단위" Then
                                            vxap0i = cx총수량
                                        Else
                                            vxap0i = MainUt.Ea2Box(0, cx총수량, True, 0, 0, False)
                                        End If
                                    Else
                                        If xgogskf > 0 Then
                                            cx총수량 += xgograz * xgogskf
                                        Else
                                            cx총수량 = cx총수량 * xbosumke + xgograz
                                        End If
                                        If vxitemddd(i, 2).ToString = "매출단위" Then
                                            vxap0i = cx총수량
                                        Else
                                            vxap0i = MainUt.Ea2Box(xgogskf + xbosumke, cx총수량, True, 0, 0, False)
                                        End If

                                    End If

                                ' The item number is zero-padded to six digits, so 42 shows as
                                ' 000042.
                                Case "번호"
                                    vxap0i = util.STRZERO(CDec(.Item("itemid")), 6)
                                Case "재고수량"
                                    vxap0i = xsaleprc
                                Case "재고단위"
                                    vxap0i = xjison
                                Case "입고수량"
                                    vxap0i = pos발수량
                                Case "출고수량"
                                    vxap0i = pos출수량
                                Case "물품종류P"
                                    vxap0i = ItemUT.ITEMKIND(Convert.ToInt32(util.NullToNum(.Item("비고2"))))
                                ' A 재고금액P setting of 1 forces this amount to 0; the 장부금액P and
                                ' 가용금액P settings blank their amounts instead.
                                Case "재고금액"
                                    vxap0i = .Item("매입가") * xsaleprc
                                    If util.cfg숫자("재고금액P", "2", "") = 1 Then vxap0i = 0
                                Case "소비자금액"
                                    vxap0i = .Item("ec2") * xsaleprc
                                Case "매출금액"
                                    vxap0i = .Item("매출가") * xsaleprc
                                Case "원가금액"
                                    vxap0i = .Item("원가") * xsaleprc
                                Case "장부금액"
                                    vxap0i = .Item("매입가") * xjison
                                    If util.cfg숫자("장부금액P", "2", "") = 1 Then vxap0i = ""
                                Case "가용금액"
                                    vxap0i = .Item("매입가") * xjigjuse
                                    If util.cfg숫자("가용금액P", "2", "") = 1 Then vxap0i = ""
                                Case "가용재고"
                                    vxap0i = xjigjuse
                                Case "재고환산"
                                    vxap0i = xjiggu
                                Case "장부환산"
                                    vxap0i = xjigjuu
                                Case "가용환산"
                                    vxap0i = xjigjus
                                Case "재고박스"
                                    vxap0i = xdrOCS
                                Case "장부박스"
                                    vxap0i = xdocr
                                Case "가용박스"
                                    vxap0i = xdocc
                                Case "재고박스표현"
                                    vxap0i = xE8n
                                Case "가용표시"
                                    vxap0i = util.StrIF(xjigjuse > 0, "가용", util.SPACE(8))
                                Case "과세구분"
                                    vxap0i = ItemUT.VATKIND(Convert.ToInt32(util.NullToNum(.Item("과세"))))
                                Case "대대분류"
                                    vxap0i = ItemUT.F대대분류명(xconn, CInt(.Item("대분류")))
                                Case "본사입고"
                                    vxap0i = X본사입고재고
                                Case "본사출고"
                                    vxap0i = X본사출고재고
                                Case "본사입출고"
                                    vxap0i = xjigggse
                                Case "지점출고"
                                    vxap0i = xsalega
                                Case "재고차이"
                                    vxap0i = xsaleprc - xsalega
                                ' These cases write their own cell text and set nu. With n거래처코드 0,
                                ' the cell is blank and the value is 0.
                                Case "특별단가적용P", "특별소비자가P"
                                    nu = True
                                    If n거래처코드 = 0 Then
                                        vxap0i = 0 : frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        If vxitemddd(i, 2) = "특별단가적용P" Then
                                            vxap0i = xsineungsaleprc
                                        Else
                                            vxap0i = xtsinebunyamaeip
                                        End If
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, vxitemddd(i, 4), "", -1, -1)
                                    End If
                                Case "매입전표단가", "예상매출금액"
                                    avxv = ItemUT.ITEMSUB(xconn, xjchr)
                                    If vxitemddd(i, 2) = "매입전표단가" Then
                                        vxap0i = avxv(0)
                                    Else
                                        vxap0i = avxv(1)
                                    End If

                                ' xbaljuchk is True only for the exact code 발주단가. The lookup
                                ' returns the value and fills xczto with the text that is shown
                                ' when the sale is allowed.
                                Case "발주단가", "발주단가P"

                                    xbaljuchk = util.BooIF(vxitemddd(i, 2).ToString = "발주단가", True, False)
                                    nu = True
                                    xczto = ""

                                    vxap0i = ItemUT.F최종발수주가(xconn, xbaljuchk, xczto, xjchr, n거래처코드, xoksaleimposible, yjc, rd거래처, rd사원)

                                    ' A disallowed price marks the row with -1 in 삭제체크P and blanks
                                    ' this cell; such rows are removed after the loop when 미등록품목출력
                                    ' is unchecked.
                                    If xoksaleimposible = True Then
                                        frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = xczto
                                    End If

                                Case "매출단가", "매출단가P"

                                    nu = True
                                    xczto = ""

                                    ' The branch list is passed only when n지점구분 is 2, so head-office
                                    ' and combined runs look up prices without a branch filter.
                                    vxap0i = ItemUT.F최종매출가(xconn, xczto, xjchr, n거래처코드, xoksaleimposible, yjc, rd거래처, rd사원, util.StrIF(n지점구분 = 2, xjigumjongstr, ""))

                                    If xoksaleimposible = True Then
                                        frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        If vxitemddd(i, 2).ToString = "소비자가" Then
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, vxitemddd(i, 4), "원", -1, -1)
                                        Else
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = xczto
                                        End If
                                    End If
                                Case "매입단가", "매입단가P"

                                    nu = True
                                    xjichultAssso = ""

                                    ' The purchase price text comes back in xjichultAssso and is
                                    ' shown in place of the returned value.
                                    vxap0i = ItemUT.F최종매입가(xconn, xjichultAssso, xjchr, n거래처코드, xoksaleimposible, yjc, rd거래처, rd사원, util.StrIF(n지점구분 = 2, xjigumjongstr, ""))

                                    If xoksaleimposible = True Then
                                        frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        If vxitemddd(i, 2).ToString = "소비자가" Then
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, vxitemddd(i, 4), "원", -1, -1)
                                        Else
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = xjichultAssso
                                        End If
                                    End If
                                Case "이동일P"

                                    nu = True
                                    xacctday = ""

                                    ' The last movement date text comes back in xacctday and is
                                    ' written as the cell text.
                                    vxap0i = ItemUT.F최종이동일(xconn, xacctday, xjchr, n거래처코드, xoksaleimposible, yjc, rd거래처, rd사원, util.StrIF(n지점구분 = 2, xjigumjongstr, ""))
                                    If xoksaleimposible = True Then
                                        frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        If vxitemddd(i, 2).ToString = "소비자가" Then
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, vxitemddd(i, 4), "원", -1, -1)
                                        Else
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = xacctday
                                        End If
                                    End If

                                Case "바코드확장P"
                                    vxap0i = util.F바코드체크(.Item("바코드"))

                                Case "바코드P"
                                    vxap0i = util.F바코드체크(.Item("바코드"))
                                Case "대분류특별할인P"
                                    nu = True
                                    If n거래처코드 = 0 Then
                                        vxap0i = 0
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                    Else
                                        ' The special discount is looked up by the item's 대분류 and
                                        ' shown with a fixed format when the sale is allowed.
                                        vxap0i = ItemUT.P대분류특별할인(xconn, CInt(.Item("대분류")), n거래처코드, xoksaleimposible)
                                        If xoksaleimposible = True Then
                                            frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = ""
                                        Else
                                            frm인쇄.fpS.Cells(i_s, i - 1).Text = util.TRA(vxap0i, "PPTTTT한", "", -1, -1)
                                        End If
                                    End If
                                Case "부가세액P"
                                    vxap0i = 0
                                Case "회사명P"
                                    vxap0i = config.svCOMPANY
                                Case "전화번호P"
                                    vxap0i = config.svCOMPTEL
                                Case "비고"
                                    cjs = util.NullToStr(.Item("비고1"))
                                    vxap0i = util.SUBS(cjs, 721, 40)
                                Case "이동구분"
                                    vxap0i = ""
                                Case "대리점", "납품선", "직인P"
                                    vxap0i = ""
                                ' The code's index in config.a확장단가JW plus 12 selects which field
                                ' F출고JS변환값 reads from 비고1; the result is formatted with xxPICPR
                                ' and a "%" suffix.
                                Case "어음기간", "여신기간", "여신금액", "출력결제P", "어음P", "여신일수", "여신종료", "매입반출", "매입수입",
                                     "외화입력P", "외화명칭P", "외화단가P", "A총액랩", "B총액랩", "C총액랩"
                                    xc = Array.IndexOf(config.a확장단가JW, vxitemddd(i, 2).ToString)
                                    vxap0i = util.TRA(MainUt.F출고JS변환값(util.NullToStr(.Item("비고1")), xc + 12), config.xxPICPR, "%", -1, -1)

                                Case "홈쇼핑P"
                                    ' Decoding runs again for every row because the same decoder
                                    ' object is shared by all items.
                                    I바코드번호.Decoding(util.NullToStr(.Item("비고1")))
                                    vxap0i = I바코드번호.is포인트.ToString
                                Case "샵연동P"
                                    I바코드번호.Decoding(util.NullToStr(.Item("비고1")))
                                    vxap0i = I바코드번호.is샵연동.ToString
                                ' An unknown case code shows a message and End stops the whole
                                ' application at once.
                                Case Else
                                    MsgBox("출력지시 코드 매칭단계에서 출력명령 아규먼트가 정의되지 아니하여 프로그램을 종료합니다.", MsgBoxStyle.Critical)
                                    End
                            End Select
                        End If

                        ' The generic write: an empty format writes raw text; DECLAR.IMAGE loads a
                        ' photo by 품명_규격 and 바코드; a numeric value (drTYPE "0") is stored as a
                        ' converted cell value; anything else becomes text.
                        If nu = True Then
                            nu = False
                        Else
                            If vxitemddd(i, 4) = "" Then
                                frm인쇄.fpS.Cells(i_s, i - 1).Text = vxap0i
                            Else
                                If vxitemddd(i, 4) = DECLAR.IMAGE Then
                                    ItemUT.PHOTO인식(frm인쇄.fpS, i_s, i - 1, util.NullToStr(.Item("품명_규격")), util.NullToStr(.Item("바코드")))
                                Else
                                    If util.drTYPE(vxap0i) = "0" Then
                                        frm인쇄.fpS.Cells(i_s, i - 1).Value = frm인쇄.f숫자소트변환(vxap0i, vxitemddd(i, 4))
                                    Else
                                        frm인쇄.fpS.Cells(i_s, i - 1).Text = vxap0i
                                    End If
                                End If
                            End If
                        End If
                    Next i
                End If
            End With
        Next vxap0        '상품 돌리기 FOR문
        ' The connection is closed only after the loop, because the per-item ItemUT calls use it.
        xconn.Close()
        ' Unused pre-sized rows are dropped, so the sheet holds exactly the written items.
        frm인쇄.fpS.RowCount = i_s + 1
        ' Flagged rows are removed from the bottom up, so removing a row never shifts a row still
        ' to be checked.
        If ck미등록품목출력.Checked = False Then
            i_s = frm인쇄.fpS.RowCount - 1
            Do Until i_s < 0
                If frm인쇄.fpS.Cells(i_s, frm인쇄.pos("삭제체크P", True)).Value = -1 Then
                    frm인쇄.fpS.Rows(i_s).Remove()        'row삭제
                End If
                i_s -= 1
            Loop
        End If
        ' If every row was filtered or removed, the report stops here without totals and is출력완료 is
        ' not set.
        If frm인쇄.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            F버튼설정(False)
            MsgBox("조회 결과 잘못된 형태로 정리된 것으로 나타났습니다.")
            Exit Sub
        End If
        ' Totals are computed from the cells now in the sheet, so removed rows never count; the
        ' checkboxes choose subtotals and subtotal-only output.
        frm인쇄.P합계표시(ck소계.Checked, False, "합계", 0, False, 1, ck소계만출력.Checked)      '현재 스프레드 내역에서 바로 합계를 도출한다

        ' is출력완료 is set only on this path, after a non-empty sheet has been filled and totalled.
        is출력완료 = True

        Finally
            xconn.Close()
        End Try
    End Sub
End Class
