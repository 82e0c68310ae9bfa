Imports System.Data.OleDb
Imports System.Web.Mail
Imports System.Web
Imports FarPoint.Win.Spread

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills two print forms with VAT invoice rows for the period from dt1 to dt2, then prints
    ''' them. blp takes the 전표상호 and 시간외상호 rows, and blo takes the 수출상호 export rows and the 카드상호 card
    ''' rows. When enabled, ledger rows from bju, bkw and 카드대장상호 are merged into blo. Each one looks up
    ''' its key in blo's seq column, then either overwrites that row's amounts or appends a new row.
    ''' Every blo row then gets a balance and a registration number stripped of separators, and blo
    ''' is sorted. When blz is False, blo alone is printed as a totals sheet; otherwise both forms
    ''' go to k_hap, and blx is set only when this whole path completes.
    ''' </summary>
    Private Sub F합계표작성()
        Me.Cursor = Cursors.WaitCursor
        lb상태.Text = "부가가치세신고서 마감중..."
        ' F합계표초기화 runs before any period text or form is built.
        Call F합계표초기화()
        ' blj is 1 only when WORK matches that exact string; any other value, including an empty
        ' one, gives 2.
        If WORK = "법인고정자산" Then blj = 1 Else blj = 2
        bhw = util.YEAR4(bhu)
        bhx = util.YEAR4(bhv)
        ' The long period text has the shape year년month월day일~year년month월day일. Month and day come
        ' from CStr, so they are not zero-padded. bln below is the same text without the years.
        blm = String.Concat(CStr(dt1.Value.Year), "년", CStr(dt1.Value.Month), "월", CStr(dt1.Value.Day), "일~", CStr(dt2.Value.Year), "년", CStr(dt2.Value.Month), "월", CStr(dt2.Value.Day), "일")
        bln = String.Concat(CStr(dt1.Value.Month), "월", CStr(dt1.Value.Day), "일~", CStr(dt2.Value.Month), "월", CStr(dt2.Value.Day), "일")

        blo = New frmPRINT
        ' Each form is registered in config.al독립폼 as a two-element object array with an empty
        ' second entry.
        config.al독립폼.Add(New Object() {blo, ""})
        blp = New frmPRINT
        config.al독립폼.Add(New Object() {blp, ""})

        blo.Text = Me.Text
        blo.Title = blo.Text
        blp.Text = Me.Text
        ' blp takes blo's title rather than its own, so both printouts carry the same heading.
        blp.Title = blo.Text

        If ck전체사업자.Checked = False Then
            ' When a single supplier is chosen, the subtitle gets a third element holding the
            ' combo text. The empty middle element keeps it in the third position.
            blo.SubTitle = New String() {util.YEAR4(bhu) & "01~" & util.YEAR4(bhv), "", cb복수공급자선택.Text}
        Else
            blo.SubTitle = New String() {util.YEAR4(bhu) & "01~" & util.YEAR4(bhv)}
        End If

        ' Arrays are reference types, so blp shares the very same subtitle array as blo, not a
        ' copy.
        blp.SubTitle = blo.SubTitle

        blo.c환경폭디폴트 = "3080 1610 280 1020 1020 240 1020 1020 260 1610 1610 1610 "

        blo.c환경폰트디폴트 = util.ASPACE("", 20) & "세    금    계    산    서   "
        blp.c환경폭디폴트 = blo.c환경폭디폴트
        blp.c환경폰트디폴트 = blo.c환경폰트디폴트

        blo.spFIELD = New String(,) {{"sup_saupja", "", ""}, {"sup_ssn", "", ""}, {"sup_name", "", ""}, {"sup_ceo", "", ""}, {"sup_addr", "2번", "2번"}, {"sup_uptae", xxPICGUM, "4번"}, {"sup_jong", xxPICGUM, "5번"}, {"buy_saupja", xxPICGUM, "10번"}, {"buy_ssn", xxPICGUM, "11번"}, {"buy_name", xxPICGUM, "12번"}, {"buy_ceo", xxPICGUM, "13번"}, {"buy_addr", xxPICGUM, "14번"}, {"buy_uptae", xxPICGUM, "15번"}, {"buy_jong", xxPICGUM, "16번"}, {"buy_email", xxPICGUM, "17번"}}
        blo.spEXTEND = New String(,) {{"iow_rate", ""}, {"iow_amt", "량|VAT포함|금액"}, {"등록번호", "1번"}}
        ' fp정의 runs only after spFIELD and spEXTEND are assigned. blp below is given the same
        ' array instances before its own fp정의 call.
        blo.fp정의(True, True)

        blp.spFIELD = blo.spFIELD
        blp.spEXTEND = blo.spEXTEND
        blp.fp정의(True, True)

        ' The list counts used below are read only after bmk, F전자계산서읽기 and bmp have run.
        Call bmk()
        Call F전자계산서읽기()
        Call bmp()
        lb상태.Text = "데이타 출력중...!!!!"
        ' blw is the running progress count, and every loop below adds one per entry. The maximum
        ' must therefore count each list once for every loop that walks it.
        blw = 0
        PBar1.Maximum = 전표상호.Count
        PBar1.Maximum += 시간외상호.Count
        PBar1.Maximum += 수출상호.Count
        PBar1.Maximum += 카드상호.Count
        If blz = False Or (rd매입.Checked = True And ck전표포함.Checked = True) Then
            ' bju and bkw are each walked twice in the block at the ledger step, once to update
            ' and once to append, so they are counted double. The condition matches that block
            ' exactly.
            PBar1.Maximum += bju.Count * 2
            PBar1.Maximum += bkw.Count * 2
        End If
        If blz = False Then
            If ck카드대장연동.Checked = True Then
                ' 카드대장상호 is likewise walked twice, and only under the same condition as the
                ' card-ledger block.
                PBar1.Maximum += 카드대장상호.Count * 2
            End If
        End If

        lb상태.Text = "전표데이타 출력중...!!!!"
        ' Setting RowCount clears the grid to exactly 전표상호.Count rows, so the 전표상호 lists are
        ' expected to share one length. The off-hours rows are then appended after them.
        blp.fpS.RowCount = 전표상호.Count
        For i As Integer = 0 To 전표상호.Count - 1
            blw += 1
            blp.fpS.Cells(i, blp.pos("SALE_DATE", True)).Text = 전표계산서번호(i)
            blp.fpS.Cells(i, blp.pos("seq", True)).Text = 전표상호(i)
            blp.fpS.Cells(i, blp.pos("주민번호", True)).Text = 전표관리코드(i)
            blp.fpS.Cells(i, blp.pos("거래처명", True)).Text = 전표거래월(i)
            blp.fpS.Cells(i, blp.pos("품명", True)).Text = 전표사업자번호(i)
            blp.fpS.Cells(i, blp.pos("수량", True)).Text = 전표소재지(i)
            ' Amounts are stored as formatted text. Later steps that need numbers read them back
            ' with drVAL.
            blp.fpS.Cells(i, blp.pos("단가", True)).Text = util.TRA(전표건수(i), "0", "000,000,000,000,000", -1, -1)
            blp.fpS.Cells(i, blp.pos("공급가", True)).Text = util.TRG(전표공급가(i), xxPICGUM, "^^^,^^^,^^^,^^^")
            blp.fpS.Cells(i, blp.pos("세액", True)).Text = util.TRG(전표세액(i), xxPICGUM, "^^^,^^^,^^^,^^^")
            blp.fpS.Cells(i, blp.pos("합계", True)).Text = util.TRG(전표공급가(i) + 전표세액(i), xxPICGUM, "^^^,^^^,^^^,^^^")
        Next

        lb상태.Text = "시간외계산서 출력중...!!!!"
        For i As Integer = 0 To 시간외상호.Count - 1
            blw += 1
            blp.fpS.RowCount += 1
            Dim drow As Integer = blp.fpS.RowCount - 1
            blp.fpS.Cells(drow, blp.pos("SALE_DATE", True)).Text = 시간외계산서번호(i)
            blp.fpS.Cells(drow, blp.pos("seq", True)).Text = 시간외상호(i)
            blp.fpS.Cells(drow, blp.pos("주민번호", True)).Text = 시간외거래월(i)
            blp.fpS.Cells(drow, blp.pos("거래처명", True)).Text = 시간외사업자번호(i)
            blp.fpS.Cells(drow, blp.pos("품명", True)).Text = 시간외소재지(i)
            blp.fpS.Cells(drow, blp.pos("단가", True)).Text = util.TRA(시간외건수(i), "0", "000,000,000,000,000", -1, -1)
            blp.fpS.Cells(drow, blp.pos("공급가", True)).Text = util.TRG(시간외공급가(i), xxPICGUM, "^^^,^^^,^^^,^^^")
            blp.fpS.Cells(drow, blp.pos("세액", True)).Text = util.TRG(시간외세액(i), xxPICGUM, "^^^,^^^,^^^,^^^")
            blp.fpS.Cells(drow, blp.pos("합계", True)).Text = util.TRG(시간외공급가(i) + 시간외세액(i), xxPICGUM, "^^^,^^^,^^^,^^^")
        Next

        lb상태.Text = "수출분 출력중...!!!!"
        ' blo starts with one row per export entry. Card rows follow at the end, so exports come
        ' first until the sort.
        blo.fpS.RowCount = 수출상호.Count
        For i As Integer = 0 To 수출상호.Count - 1
            blw += 1
            blo.fpS.Cells(i, blo.pos("guk", True)).Text = bit(i)
            blo.fpS.Cells(i, blo.pos("saupja", True)).Text = 수출상호(i)
            blo.fpS.Cells(i, blo.pos("ssn", True)).Text = 수출관리코드(i)
            blo.fpS.Cells(i, blo.pos("name", True)).Text = 수출거래월(i)
            blo.fpS.Cells(i, blo.pos("goum", True)).Text = biw(i)
            blo.fpS.Cells(i, blo.pos("unit", True)).Text = 수출소재지(i)
            blo.fpS.Cells(i, blo.pos("price", True)).Text = util.TRA(수출건수(i), "0", "0,000,000,000,000,000", -1, -1)
            blo.fpS.Cells(i, blo.pos("sup_amt", True)).Text = util.TRG(수출공급가(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
            blo.fpS.Cells(i, blo.pos("tax_amt", True)).Text = util.TRG(수출세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
            blo.fpS.Cells(i, blo.pos("total", True)).Text = util.TRG(수출공급가(i) + 수출세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
        Next

        lb상태.Text = "카드분 "
        For i As Integer = 0 To 카드상호.Count - 1
            blw += 1
            blo.fpS.RowCount += 1
            Dim drow As Integer = blo.fpS.RowCount - 1
            blo.fpS.Cells(drow, blo.pos("yyyymmdd", True)).Text = 카드계산서번호(i)
            blo.fpS.Cells(drow, blo.pos("saupja", True)).Text = 카드상호(i)
            blo.fpS.Cells(drow, blo.pos("name", True)).Text = 카드거래월(i)
            blo.fpS.Cells(drow, blo.pos("ssn", True)).Text = 카드사업자번호(i)
            blo.fpS.Cells(drow, blo.pos("guk", True)).Text = 카드소재지(i)
            blo.fpS.Cells(drow, blo.pos("price", True)).Text = util.TRA(카드건수(i), "0", "0,000,000,000,000,000", -1, -1)
            blo.fpS.Cells(drow, blo.pos("sup_amt", True)).Text = util.TRG(카드공급가(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
            blo.fpS.Cells(drow, blo.pos("tax_amt", True)).Text = util.TRG(카드세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
            blo.fpS.Cells(drow, blo.pos("total", True)).Text = util.TRG(카드공급가(i) + 카드세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")

        Next

        If blz = False Or (rd매입.Checked = True And ck전표포함.Checked = True) Then
            lb상태.Text = "전표 전기전 매입분 출력중...!!!!"

            Dim r As Integer
            Dim unit_price As Integer
            Dim QTY, SUP_AMT, TOT_AMT As Decimal
            For i As Integer = 0 To bju.Count - 1
                blw += 1
                ' The lookup key is bjx(i) when bju(i) is empty or trade-code mode is chosen.
                ' Otherwise it is bjv(i) in management-code mode, or bju(i) itself. FSCAN returns
                ' -1 when no row in the seq column matches.
                If bju(i) = "" OrElse rd거래코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(bjx(i)), blo.pos("seq", True), False, 0)
                ElseIf rd관리코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(bjv(i)), blo.pos("seq", True), False, 0)
                Else
                    r = util.FSCAN(blo.fp, CStr(bju(i)), blo.pos("seq", True), False, 0)
                End If

                ' This first pass only touches rows that already exist. Unmatched entries are left
                ' for the append pass below.
                If r > -1 Then
                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(bkb(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(bkc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(bkb(i) + bkc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")

                    If rd매입.Checked = True And ck전표포함.Checked = True Then
                        ' The sup_amt and total cells read here are the ones just written above, so
                        ' the slip amounts are already in them and are not added again.
                        unit_price = util.drVAL(blo.fpS.Cells(r, blo.pos("price", True)).Text, True) + bkd(i)
                        QTY = util.drVAL(blo.fpS.Cells(r, blo.pos("suryang", True)).Text, True) + bkb(i)
                        SUP_AMT = util.drVAL(blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text, True)
                        TOT_AMT = util.drVAL(blo.fpS.Cells(r, blo.pos("total", True)).Text, True)

                        blo.fpS.Cells(r, blo.pos("price", True)).Text = util.TRA(unit_price, "0", "000,000,000,000,000", -1, -1)
                        blo.fpS.Cells(r, blo.pos("suryang", True)).Text = util.TRG(QTY, xxPICGUM, "00,000,000,000,000")
                        blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(SUP_AMT, xxPICGUM, "^,^^^,^^^,^^^,^^^")
                        blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(TOT_AMT, xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    End If
                End If

            Next
            lb상태.Text = "전표 전기전 매입분을 수출분 파일에 출력중...!!!!"

            ' The same key rule runs again. Because appended rows are visible to FSCAN, when the
            ' key is bjx(i) a later entry with the same key finds the row just added and is
            ' skipped.
            For i As Integer = 0 To bju.Count - 1
                blw += 1
                If bju(i) = "" OrElse rd거래코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(bjx(i)), blo.pos("seq", True), False, 0)
                ElseIf rd관리코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(bjv(i)), blo.pos("seq", True), False, 0)
                Else
                    r = util.FSCAN(blo.fp, CStr(bju(i)), blo.pos("seq", True), False, 0)
                End If

                If r = -1 Then
                    blo.fpS.RowCount += 1
                    r = blo.fpS.RowCount - 1
                    blo.fpS.Cells(r, blo.pos("price", True)).Text = util.TRA(bkd(i), "0", "000,000,000,000,000", -1, -1)
                    blo.fpS.Cells(r, blo.pos("name", True)).Text = bjw(i)
                    ' The new row's seq is always bjx(i), whichever key the lookup used.
                    blo.fpS.Cells(r, blo.pos("seq", True)).Text = bjx(i)
                    blo.fpS.Cells(r, blo.pos("saupja", True)).Text = bju(i)
                    blo.fpS.Cells(r, blo.pos("daepyo", True)).Text = bjy(i)
                    blo.fpS.Cells(r, blo.pos("iosaupja", True)).Text = bjz(i)

                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(bkb(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(bkc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(bkb(i) + bkc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    ' In purchase mode with slips included, qty and unit_price also receive the
                    ' amounts. total is written again with the same sum.
                    If rd매입.Checked = True And ck전표포함.Checked = True Then
                        blo.fpS.Cells(r, blo.pos("qty", True)).Text = util.TRG(bkb(i), xxPICGUM, "00,000,000,000,000")
                        blo.fpS.Cells(r, blo.pos("unit_price", True)).Text = util.TRG(bkc(i), xxPICGUM, "000,000,000,000,000")
                        blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(bkb(i) + bkc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    End If
                End If
            Next

            lb상태.Text = "전표 영세율을 수출분 파일에 출력중...!!!!"

            ' Zero-rated slips use bkw(i) directly as the key, with no mode choice. Matches are
            ' overwritten first, and unmatched ones are appended in the next loop.
            For i As Integer = 0 To bkw.Count - 1
                blw += 1
                r = util.FSCAN(blo.fp, CStr(bkw(i)), blo.pos("seq", True), False, 0)
                If r > -1 Then
                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(blc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(bld(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(blc(i) + bld(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                End If
            Next

            For i As Integer = 0 To bkw.Count - 1
                blw += 1
                r = util.FSCAN(blo.fp, CStr(bkw(i)), blo.pos("seq", True), False, 0)
                If r = -1 Then
                    blo.fpS.RowCount += 1
                    r = blo.fpS.RowCount - 1
                    blo.fpS.Cells(r, blo.pos("buy_saupja", True)).Text = bky(i)
                    blo.fpS.Cells(r, blo.pos("seq", True)).Text = bkw(i)
                    blo.fpS.Cells(r, blo.pos("name", True)).Text = bkz(i)
                    blo.fpS.Cells(r, blo.pos("goum", True)).Text = bla(i)
                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(blc(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(bld(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(blc(i) + bld(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                End If
            Next

        End If

        ' The card ledger follows the same update-then-append pattern. It runs only when blz is
        ' False, regardless of the purchase radio.
        If blz = False AndAlso ck카드대장연동.Checked = True Then
            lb상태.Text = "카드대장 출력중...!!!!"

            Dim r As Integer
            For i As Integer = 0 To 카드대장상호.Count - 1
                blw += 1
                ' 카드대장상호(i) is both the card-number column value and, in the default mode, the lookup
                ' key. When it is empty, 카드대장관리코드(i) is used instead.
                If 카드대장상호(i) = "" OrElse rd거래코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(카드대장관리코드(i)), blo.pos("seq", True), False, 0)
                ElseIf rd관리코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(카드대장거래월(i)), blo.pos("seq", True), False, 0)
                Else
                    r = util.FSCAN(blo.fp, CStr(카드대장상호(i)), blo.pos("seq", True), False, 0)
                End If

                If r > -1 Then
                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(카드대장공급가(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(카드대장세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(카드대장공급가(i) + 카드대장세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                End If
            Next

            For i As Integer = 0 To 카드대장상호.Count - 1
                blw += 1
                If 카드대장상호(i) = "" OrElse rd거래코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(카드대장관리코드(i)), blo.pos("seq", True), False, 0)
                ElseIf rd관리코드.Checked Then
                    r = util.FSCAN(blo.fp, CStr(카드대장거래월(i)), blo.pos("seq", True), False, 0)
                Else
                    r = util.FSCAN(blo.fp, CStr(카드대장상호(i)), blo.pos("seq", True), False, 0)
                End If

                If r = -1 Then
                    blo.fpS.RowCount += 1
                    r = blo.fpS.RowCount - 1
                    blo.fpS.Cells(r, blo.pos("price", True)).Text = util.TRA(카드대장건수(i), "0", "000,000,000,000,000", -1, -1)
                    blo.fpS.Cells(r, blo.pos("name", True)).Text = 카드대장계산서번호(i)
                    blo.fpS.Cells(r, blo.pos("seq", True)).Text = 카드대장관리코드(i)
                    blo.fpS.Cells(r, blo.pos("saupja", True)).Text = 카드대장거래월(i)
                    blo.fpS.Cells(r, blo.pos("CARD_NO", True)).Text = 카드대장상호(i)
                    blo.fpS.Cells(r, blo.pos("ctype", True)).Text = 카드대장사업자번호(i)
                    blo.fpS.Cells(r, blo.pos("CDNAME3", True)).Text = 카드대장소재지(i)
                    blo.fpS.Cells(r, blo.pos("sup_amt", True)).Text = util.TRG(카드대장공급가(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("tax_amt", True)).Text = util.TRG(카드대장세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                    blo.fpS.Cells(r, blo.pos("total", True)).Text = util.TRG(카드대장공급가(i) + 카드대장세액(i), xxPICGUM, "^,^^^,^^^,^^^,^^^")
                End If
            Next

        End If

        Dim 수정취합금액, 총금액합, 원금액 As Decimal
        lb상태.Text = "금액합 정리중..."
        ' This pass covers every blo row, including appended ones, so it must stay after all the
        ' merges.
        For i As Integer = 0 To blo.fpS.RowCount - 1
            수정취합금액 = util.drVAL(blo.fpS.Cells(i, blo.pos("tax_amt", True)).Text, True) + util.drVAL(blo.fpS.Cells(i, blo.pos("EmunganTaxamt", True)).Text, True)
            원금액 = util.drVAL(blo.fpS.Cells(i, blo.pos("total", True)).Text, True)
            총금액합 = 수정취합금액 - 원금액
            blo.fpS.Cells(i, blo.pos("잔액", True)).Text = util.TRG(총금액합, xxPICGUM, "^,^^^,^^^,^^^,^^^")
            Dim str As String : str = blo.fpS.Cells(i, blo.pos("등록번호", True)).Text
            ' Hyphens, slashes, commas and periods are removed, so 123-45/67.890 becomes
            ' 1234567890.
            str = util.STRT(str, "-", "")
            str = util.STRT(str, "/", "")
            str = util.STRT(str, ",", "")
            str = util.STRT(str, ".", "")
            blo.fpS.Cells(i, blo.pos("등록번호", True)).Text = str
        Next

        ' Sorting is skipped for an empty grid.
        If blo.fpS.RowCount > 0 Then
            ' Two sort keys: by name and then seq when the name-order radio is checked, otherwise
            ' by seq and then EmunganTimedate.
            Dim sort(1) As FarPoint.Win.Spread.SortInfo
            If rd상호순.Checked = True Then
                sort(0) = New FarPoint.Win.Spread.SortInfo(blo.pos("name", True), True, System.Collections.Comparer.Default)
                sort(1) = New FarPoint.Win.Spread.SortInfo(blo.pos("seq", True), True, System.Collections.Comparer.Default)
            Else
                sort(0) = New FarPoint.Win.Spread.SortInfo(blo.pos("seq", True), True, System.Collections.Comparer.Default)
                sort(1) = New FarPoint.Win.Spread.SortInfo(blo.pos("EmunganTimedate", True), True, System.Collections.Comparer.Default)
            End If
            blo.converter정렬(sort)
        Else
            ' The method stops only when both grids are empty. It calls Fctr(False) and leaves
            ' before blx is set. If blo is empty but blp has rows, printing still goes ahead.
            If blp.fpS.RowCount = 0 Then
                MsgBox("대상자가 전혀없습니다. 확인요(2006년도 1월 데이타)", MsgBoxStyle.OkOnly, Nothing)
                Call Fctr(False)
                Exit Sub
            End If
        End If

        ' When blz is False, only blo is printed through P합계출력, starting from row 0, and blp is
        ' filled but not passed on.
        If blz = False Then
            lb상태.Text = "파일에 출력중..."
            blo.P합계출력(blo.fpS, 0)
        Else
            lb상태.Text = "파일에 출력중..."
            Dim Hap As New k_hap

            If rd발행분면세.Checked = True Then Hap.is면세 = True

            Hap.p년기 = bll
            Hap.p기간 = blm
            Hap.p기간월일 = bln
            Hap.WORK = WORK
            ' The supplier number is the first 12 characters of the combo text.
            Hap.p사업자번호 = util.drLEFT(cb복수공급자선택.Text, 12)
            Hap.o = blo
            Hap.o전자 = blp
            Hap.ck전자계산서용 = ck전자계산서용

            ' F인쇄 is called only after every k_hap property above is set.
            Hap.F인쇄()
        End If

        ' This is reached only after printing has been started by one of the two paths.
        blx = True

    End Sub
End Class
