Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Partial Public Class XVAT
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Copies the record at position rowIndex of dt's default view into grid row x행 of fpS, finding
    ''' every column by name through f.pos. It resets isDirty, then fills the partner, voucher,
    ''' amount, issuer and transmission-result cells. Next it colours the 전송결과 cell by result code
    ''' and writes up to four item lines through the class fields lineDate, lineUnitPrice,
    ''' lineSupplyAmount, lineTaxAmount and lineTotalAmount. Last, it sets the 출처 text and turns the
    ''' row red when amount cells are blank or 매출처 is zero. The red check reads cells already
    ''' written above, so its steps must stay after them.
    ''' </summary>
    Private Sub DisplayRow(ByVal dt As DataTable, ByVal rowIndex As Integer, ByVal x행 As Integer)
        isDirty = False
        Dim address As String = ""
        Dim partnerName As String = ""
        Dim reasonIndex As Integer
        Dim lineNo As Integer
        ' rowIndex is read through DefaultView, so it follows the view's current sort and filter,
        ' not the order of dt.Rows.
        Dim rowView As DataRowView = dt.DefaultView.Item(rowIndex)
        ' The name goes through VatUtil.F복수공급자정보, and then every "┴" is removed before it is
        ' shown.
        partnerName = Util.STRT(VatUtil.F복수공급자정보(Util.NullToStr(rowView.Item("거래처명2"))), "┴", "")
        fpS.Cells(x행, f.pos("거래처명2", True, True)).Text = partnerName
        address = Util.NullToStr(rowView.Item("거래처주소1"))
        ' 거래처주소1 keeps the stored address with only the trailing spaces trimmed. 거래처주소3 gets the
        ' same text with tabs, LF, CR and "┫" removed, so "A" & vbCrLf & "B" becomes "AB".
        fpS.Cells(x행, f.pos("거래처주소1", True, True)).Text = address.TrimEnd
        address = Util.STRT(address, vbTab, "")
        address = Util.STRT(address, vbLf, "")
        address = Util.STRT(address, vbCr, "")
        address = Util.STRT(address, "┫", "")
        fpS.Cells(x행, f.pos("거래처주소3", True, True)).Text = address.TrimEnd
        fpS.Cells(x행, f.pos("거래처전화1", True, True)).Text = Util.NullToStr(rowView.Item("거래처전화1"))
        fpS.Cells(x행, f.pos("거래처전화2", True, True)).Text = Util.NullToStr(rowView.Item("거래처전화2"))
        fpS.Cells(x행, f.pos("거래처FAX", True, True)).Text = Util.NullToStr(rowView.Item("거래처FAX"))
        ' 구분 joins 전표구분, passed through Util.ASPACE with 5, and 전표명 into one text.
        fpS.Cells(x행, f.pos("구분", True, True)).Text = Util.ASPACE(Util.NullToStr(rowView.Item("전표구분")), 5) & Util.NullToStr(rowView.Item("전표명"))
        fpS.Cells(x행, f.pos("전표번호", True, True)).Text = Util.NullToStr(rowView.Item("전표번호"))
        fpS.Cells(x행, f.pos("항목", True, True)).Text = Util.NullToStr(rowView.Item("품목"))
        fpS.Cells(x행, f.pos("규격", True, True)).Text = Util.NullToStr(rowView.Item("규격"))
        ' 수량, 단가 and 부가세 are set through Value, while the header amounts further down are set
        ' through Text.
        fpS.Cells(x행, f.pos("수량", True, True)).Value = f.f숫자소트변환(Util.NullToNum(rowView.Item("수량")), config.xxPICGUM, False)
        fpS.Cells(x행, f.pos("단가", True, True)).Value = f.f숫자소트변환(Util.NullToNum(rowView.Item("단가")), config.xxPICGUM, False)
        ' The 부가세 column shows 부가세 plus 면세금액, for example 1000 + 500 gives 1500.
        fpS.Cells(x행, f.pos("부가세", True, True)).Value = f.f숫자소트변환(Util.NullToNum(rowView.Item("부가세")) + Util.NullToNum(rowView.Item("면세금액")), config.xxPICGUM, False)
        Dim av분할결제 As Decimal = Util.NullToNum(rowView.Item("분할결제"))
        ' A 분할결제 value of 0 shows 세금계산서 and 1 shows 결제내역. Any other value clears the cell.
        If av분할결제 = 0 Then
            fpS.Cells(x행, f.pos("분할결제", True, True)).Text = "세금계산서"
        ElseIf av분할결제 = 1 Then
            fpS.Cells(x행, f.pos("분할결제", True, True)).Text = "결제내역"
        Else
            fpS.Cells(x행, f.pos("분할결제", True, True)).Text = ""
        End If
        Dim av세금계산서상태 As Decimal = Util.NullToNum(rowView.Item("세금계산서상태"))
        ' 1 is 발행, 2 is 취소 and 4 is 접수. Every other value, 3 included, shows 작성.
        If av세금계산서상태 = 1 Then
            fpS.Cells(x행, f.pos("상태", True, True)).Text = "발행"
        ElseIf av세금계산서상태 = 2 Then
            fpS.Cells(x행, f.pos("상태", True, True)).Text = "취소"
        ElseIf av세금계산서상태 = 4 Then
            fpS.Cells(x행, f.pos("상태", True, True)).Text = "접수"
        Else
            fpS.Cells(x행, f.pos("상태", True, True)).Text = "작성"
        End If
        fpS.Cells(x행, f.pos("승인번호", True, True)).Text = Util.NullToStr(rowView.Item("승인번호"))
        ' The registration number goes into the cell's Note, not its Text, so it appears as a cell
        ' comment.
        fpS.Cells(x행, f.pos("사업자등록번호", True, True)).Note = Util.NullToStr(rowView.Item("사업자등록번호"))
        fpS.Cells(x행, f.pos("사업자상호", True, True)).Text = Util.NullToStr(rowView.Item("사업자상호"))
        fpS.Cells(x행, f.pos("성명", True, True)).Text = Util.NullToStr(rowView.Item("성명"))
        fpS.Cells(x행, f.pos("사업자주소", True, True)).Text = Util.NullToStr(rowView.Item("사업자주소"))
        fpS.Cells(x행, f.pos("사업자주소2", True, True)).Text = Util.NullToStr(rowView.Item("사업자주소2"))
        fpS.Cells(x행, f.pos("사업자업태", True, True)).Text = Util.NullToStr(rowView.Item("사업자업태"))
        fpS.Cells(x행, f.pos("사업자종목", True, True)).Text = Util.NullToStr(rowView.Item("사업자종목"))
        ' These four amounts are written as Text because the red-row check near the end tests them
        ' for blank text.
        fpS.Cells(x행, f.pos("공급가액", True, True)).Text = f.f숫자소트변환(Util.NullToNum(rowView.Item("공급가액")), config.xxPICGUM, False)
        fpS.Cells(x행, f.pos("부가세액", True, True)).Text = f.f숫자소트변환(Util.NullToNum(rowView.Item("부가세액")), config.xxPICGUM, False)
        fpS.Cells(x행, f.pos("면세금액", True, True)).Text = f.f숫자소트변환(Util.NullToNum(rowView.Item("면세금액")), config.xxPICGUM, False)
        fpS.Cells(x행, f.pos("합계금액", True, True)).Text = f.f숫자소트변환(Util.NullToNum(rowView.Item("합계금액")), config.xxPICGUM, False)
        fpS.Cells(x행, f.pos("계산서구분", True, True)).Text = VatUtil.P전자계산서상태(Util.NullToStr(rowView.Item("계산서상태")), False)
        reasonIndex = Util.drVAL(Util.NullToStr(rowView.Item("수정사유")), True)
        ' The reason text is written only when the index is within config.x전자계산서_수정사유. With a
        ' length of 6, indexes 0 to 5 are shown, while -1 or 6 leave the cell's earlier text in
        ' place.
        If reasonIndex >= 0 And reasonIndex <= config.x전자계산서_수정사유.Length - 1 Then
            fpS.Cells(x행, f.pos("등록구분", True, True)).Text = config.x전자계산서_수정사유(reasonIndex)
        End If
        fpS.Cells(x행, f.pos("사업자번호", True, True)).Text = Util.NullToStr(rowView.Item("사업자번호"))
        ' Every "/" is removed from 처리일자, so "a/b/c" shows as "abc".
        fpS.Cells(x행, f.pos("처리일자", True, True)).Text = Util.STRT(Util.NullToStr(rowView.Item("처리일자")), "/", "")
        fpS.Cells(x행, f.pos("거래처코드", True, True)).Text = Util.NullToStr(rowView.Item("거래처코드"))
        fpS.Cells(x행, f.pos("전송결과", True, True)).Text = VatUtil.eTax에러메시지(Util.NullToStr(rowView.Item("전송결과")))
        fpS.Cells(x행, f.pos("결과종류", True, True)).Text = VatUtil.eTax메시지타입(Util.NullToStr(rowView.Item("결과종류")))
        fpS.Cells(x행, f.pos("업체번호", True, True)).Text = Util.NullToStr(rowView.Item("업체번호"))
        fpS.Cells(x행, f.pos("승인번호2", True, True)).Text = Util.NullToStr(rowView.Item("승인번호2"))
        If Util.NullToStr(rowView.Item("전송결과")) = "accepted" OrElse Util.NullToStr(rowView.Item("전송결과")) = "processing" Then
            fpS.Cells(x행, f.pos("승인번호2", True, True)).Text = Util.NullToStr(rowView.Item("승인번호2"))
        End If
        ' The three message cells go through CleanMessage. The red-code note below reads the
        ' cleaned 반려메시지 and 심사결과상세 texts from these cells.
        fpS.Cells(x행, f.pos("반려메시지", True, True)).Text = CleanMessage(Util.NullToStr(rowView.Item("반려메시지")))
        fpS.Cells(x행, f.pos("심사결과내용", True, True)).Text = CleanMessage(Util.NullToStr(rowView.Item("심사결과내용")))
        fpS.Cells(x행, f.pos("심사결과상세", True, True)).Text = CleanMessage(Util.NullToStr(rowView.Item("심사결과상세")))
        fpS.Cells(x행, f.pos("Response데이터", True, True)).Text = Util.NullToStr(rowView.Item("Response데이터"))
        fpS.Cells(x행, f.pos("세금계산서등록일", True, True)).Text = Util.NullToStr(rowView.Item("세금계산서등록일"))
        fpS.Cells(x행, f.pos("세금계산서등록", True, True)).Text = Util.NullToStr(rowView.Item("세금계산서등록"))
        fpS.Cells(x행, f.pos("메모", True, True)).Text = Util.NullToStr(rowView.Item("메모"))
        fpS.Cells(x행, f.pos("공급가액2", True, True)).Text = Util.STRT(Util.NullToStr(rowView.Item("공급가액2")), "/", "")
        fpS.Cells(x행, f.pos("세액", True, True)).Text = Util.NullToStr(rowView.Item("세액"))
        fpS.Cells(x행, f.pos("업태", True, True)).Text = Util.NullToStr(rowView.Item("업태"))
        fpS.Cells(x행, f.pos("업태2", True, True)).Text = Util.NullToStr(rowView.Item("업태2"))
        fpS.Cells(x행, f.pos("업태3", True, True)).Text = Util.NullToStr(rowView.Item("업태3"))
        fpS.Cells(x행, f.pos("금액", True, True)).Text = VatUtil.eTax반려메시지(Util.NullToStr(rowView.Item("금액")))
        Dim resultCode As String = Util.NullToStr(rowView.Item("결과코드"))
        ' Only the 전송결과 cell is coloured. Codes outside S01 to S17, and empty codes, keep whatever
        ' colours the cell already had.
        Select Case resultCode
            Case "S01", "S02", "S03", "S04"
                fpS.Cells(x행, f.pos("전송결과", True, True)).BackColor = Color.Green
                fpS.Cells(x행, f.pos("전송결과", True, True)).ForeColor = Color.White
            Case "S05", "S06"
                fpS.Cells(x행, f.pos("전송결과", True, True)).BackColor = Color.LimeGreen
                fpS.Cells(x행, f.pos("전송결과", True, True)).ForeColor = Color.White
            Case "S07", "S08", "S09", "S10"
                fpS.Cells(x행, f.pos("전송결과", True, True)).BackColor = Color.Blue
                fpS.Cells(x행, f.pos("전송결과", True, True)).ForeColor = Color.White
            Case "S11", "S12", "S13", "S14", "S15", "S16", "S17"
                fpS.Cells(x행, f.pos("전송결과", True, True)).BackColor = Color.Red
                fpS.Cells(x행, f.pos("전송결과", True, True)).ForeColor = Color.White
                ' The note joins the rejection message and the review detail on two lines. It
                ' relies on those cells having been filled above.
                fpS.Cells(x행, f.pos("전송결과", True, True)).Note = fpS.Cells(x행, f.pos("반려메시지", True, True)).Text & vbCrLf & fpS.Cells(x행, f.pos("심사결과상세", True, True)).Text
        End Select
        ' A line is written only when it has a date or any non-zero amount. Otherwise none of its
        ' cells are written.
        For lineNo = 1 To 4
            ' Column names get the line number as a suffix through Util.PSTR. The 현금, 수표, 어음 and
            ' 외상미수금 columns feed unit price, supply amount, tax and total.
            lineDate = Util.NullToStr(rowView.Item("거래일자" & Util.PSTR(lineNo))).Trim
            lineUnitPrice = Util.NullToNum(rowView.Item("현금" & Util.PSTR(lineNo)))
            lineSupplyAmount = Util.NullToNum(rowView.Item("수표" & Util.PSTR(lineNo)))
            lineTaxAmount = Util.NullToNum(rowView.Item("어음" & Util.PSTR(lineNo)))
            lineTotalAmount = Util.NullToNum(rowView.Item("외상미수금" & Util.PSTR(lineNo)))
            If lineDate.Length > 0 Or lineUnitPrice <> 0 Or lineSupplyAmount <> 0 Or lineTaxAmount <> 0 Or lineTotalAmount <> 0 Then
                fpS.Cells(x행, f.pos("비고내용" & Util.PSTR(lineNo), True, True)).Text = Util.NullToStr(rowView.Item("비고내용" & Util.PSTR(lineNo)))
                fpS.Cells(x행, f.pos("거래일자" & Util.PSTR(lineNo), True, True)).Text = lineDate
                fpS.Cells(x행, f.pos("수량" & Util.PSTR(lineNo), True, True)).Text = Util.NullToStr(rowView.Item("수량" & Util.PSTR(lineNo)))
                ' Each line amount uses its own format setting: xxPICEA for unit price, xxPICPR
                ' for supply amount, and xxPICGUM for tax and total.
                fpS.Cells(x행, f.pos("단가" & Util.PSTR(lineNo), True, True)).Value = f.f숫자소트변환(lineUnitPrice, config.xxPICEA, False)
                fpS.Cells(x행, f.pos("공급가액" & Util.PSTR(lineNo), True, True)).Value = f.f숫자소트변환(lineSupplyAmount, config.xxPICPR, False)
                fpS.Cells(x행, f.pos("세액" & Util.PSTR(lineNo), True, True)).Value = f.f숫자소트변환(lineTaxAmount, config.xxPICGUM, False)
                fpS.Cells(x행, f.pos("합계금액" & Util.PSTR(lineNo), True, True)).Value = f.f숫자소트변환(lineTotalAmount, config.xxPICGUM, False)
                fpS.Cells(x행, f.pos("품목" & Util.PSTR(lineNo), True, True)).Text = Util.NullToStr(rowView.Item("품목" & Util.PSTR(lineNo)))
            End If
        Next
        fpS.Cells(x행, f.pos("부가세제외가격", True, True)).Text = Util.NullToStr(rowView.Item("부가세제외가격"))
        ' 매출처 is stored as text here and read back through drVAL by the red-row check.
        fpS.Cells(x행, f.pos("매출처", True, True)).Text = Util.NullToNum(rowView.Item("매출처"))
        ' 상품코드 is cleared for every record.
        fpS.Cells(x행, f.pos("상품코드", True, True)).Text = ""
        fpS.Cells(x행, f.pos("전표일자", True, True)).Text = Util.NullToNum(rowView.Item("전표일자"))
        fpS.Cells(x행, f.pos("원단가", True, True)).Text = Util.NullToNum(rowView.Item("원단가"))
        Dim av매출전표 As Decimal = Util.NullToNum(rowView.Item("매출전표"))
        ' A 매출전표 value of 1 shows 매출처 and 2 shows 매입처. Both remaining branches clear 출처, so every
        ' other value gives an empty cell.
        If av매출전표 = 1 Then
            fpS.Cells(x행, f.pos("출처", True, True)).Text = "매출처"
        ElseIf av매출전표 = 2 Then
            fpS.Cells(x행, f.pos("출처", True, True)).Text = "매입처"
        ElseIf fpS.Cells(x행, f.pos("출처", True, True)).Text.Trim = "" Then
            fpS.Cells(x행, f.pos("출처", True, True)).Text = ""
        Else
            fpS.Cells(x행, f.pos("출처", True, True)).Text = ""
        End If
        ' The row's text turns red if any of the four header amount cells is blank or 매출처
        ' evaluates to 0. Nothing here sets the colour back when the check passes.
        If fpS.Cells(x행, f.pos("공급가액", True, True)).Text.Trim = "" Or fpS.Cells(x행, f.pos("부가세액", True, True)).Text.Trim = "" Or fpS.Cells(x행, f.pos("면세금액", True, True)).Text.Trim = "" Or fpS.Cells(x행, f.pos("합계금액", True, True)).Text.Trim = "" Or Util.drVAL(fpS.Cells(x행, f.pos("매출처", True, True)).Text, True) = 0 Then
            fpS.Rows(x행).ForeColor = Color.Red
        End If
        fpS.Cells(x행, f.pos("Update_History", True, True)).Text = Util.NullToStr(rowView.Item("Update_History"))
        ' The view row is released once every cell has been written.
        rowView = Nothing
    End Sub
End Class
