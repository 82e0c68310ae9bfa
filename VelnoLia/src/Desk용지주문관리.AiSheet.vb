Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the ten-row fpAIS grid for one order. The left columns 0–2 come from labelled sections
    ''' of ian, checked against ibd's payment fields. Columns 3–5 come from the customer part of ian
    ''' and from stored records read through cn1 and cn2. Each item is priced into five parallel
    ''' lists. The method sets the buttons and lb안내 from what it finds. It can leave early after a
    ''' FAX split update, or when ibd.is처리제외여부 is set; only the full path ends with iek().
    ''' </summary>
    Private Sub FAI시트표시(cn1 As OleDbConnection, cn2 As OleDbConnection, iz구분Row1 As Integer, iz구분Row2 As Integer)

        ' The buttons are put back to their default, mostly disabled state before any parsing, so
        ' an early exit never leaves a previous order's button state enabled.
        bt입금선택.Enabled = True
        c거래처정보 = New Collection
        bt용지승인.Text = "입금확인" : bt용지승인.ForeColor = Color.Green : bt용지승인.Enabled = False
        bt전자계산서.Text = "전자서명" : bt전자계산서.ForeColor = Color.Red : bt전자계산서.Enabled = False
        bt매출전표.Text = "배송상차" : bt매출전표.ForeColor = SystemColors.ControlText : bt매출전표.Enabled = False

        Dim ad As OleDbDataAdapter
        Dim ST(), ST2() As String
        Dim dt As DataTable
        Dim i As Integer
        Dim d As Decimal
        Dim str거래처, sql, str주문구분, str약어 As String, ipaper As Integer
        Dim bY As Boolean = True
        Dim s거래처, s내용, sW, s담당 As String

        ' The left-column order name comes from the selected fpS row; m_목록열위치.pos finds the column by
        ' its header text.
        str약어 = fpS.Cells(iz구분Row1, m_목록열위치.pos("약어", True, True)).Text
        '
        s거래처 = fpS.Cells(iz구분Row1, m_목록열위치.pos("거래처", True, True)).Text

        ' s거래처 is kept only when it is exactly 10 characters once "상호:" is removed.
        ' "상호:1234567890" (13 chars) is kept, and a blank or odd-length value becomes "". This
        ' matters at the end: only a kept value longer than 10 triggers the 주문직접관리 lookup and can
        ' become iab.
        If util.STRT(s거래처, "상호:", "").Length <> 10 Then s거래처 = "" '사업자번호 있을때만



        ' Resetting to 10 rows matches the fixed row layout 0–9 used below.
        m_계좌텍스트 = "" : fpAIS.RowCount = 10 '초기화

        ' The left border on column 3 visually separates the parsed order half from the customer
        ' half.
        fpAIS.Cells(0, 3, fpAIS.RowCount - 1, 3).Border = New LineBorder(Color.Black, 1, True, False, False, False)


        '행=0
        fpAIS.Cells(0, 0).Text = "주문전체"
        fpAIS.Cells(0, 1).Text = str약어 : fpAIS.Cells(0, 1).ColumnSpan = 2
        ' Each displayed value is also recorded under a key through write거래처정보; later checks read
        ' keys back with read거래처정보.
        write거래처정보(str약어, "상호")

        '행=1: 사업자번호
        fpAIS.Cells(1, 0).Text = "사업자번호"
        fpAIS.Cells(1, 1).Text = s거래처

        ' Cells (1,2) and (1,5) are styled here but only filled near the end, with ibd.고객코드,
        ' ibd.V고객코드 or a stored 관리번호.
        fpAIS.Cells(1, 2).Text = ""
        fpAIS.Cells(1, 2).HorizontalAlignment = CellHorizontalAlignment.Right : fpAIS.Cells(1, 2).ForeColor = Color.Blue
        fpAIS.Cells(1, 5).ForeColor = Color.Blue
        fpAIS.Cells(1, 5).HorizontalAlignment = CellHorizontalAlignment.Right
        write거래처정보(s거래처, "사업자번호")

        '----------------------------

        '행=2
        ST = util.drSPLIT(ian, "공급받는자:", 2, 1000)
        ' Every row uses the same two-step pattern: element 1 of a split on one label, then
        ' element 0 of a split on the next label, so the cell gets the text between the two labels
        ' in ian.
        ST2 = util.drSPLIT(ST(1), "주소:", 2, 1000)
        fpAIS.Cells(2, 0).Text = "공급받는자"
        fpAIS.Cells(2, 1).Text = util.F전화숫자만(util.vbCr제거(ST2(0))) : fpAIS.Cells(2, 1).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(2, 1).Text, "공급받는자")


        '행=3
        ST = util.drSPLIT(ian, "주소:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "배송자:", 2, 1000)
        fpAIS.Cells(3, 0).Text = "주소"
        fpAIS.Cells(3, 1).Text = util.F전화숫자만(util.vbCr제거(ST2(0))) : write거래처정보(fpAIS.Cells(3, 1).Text, "주소")
        ' (3,2) starts empty and red. It is filled only when exactly one 주문직접관리 row matches by
        ' address, and a non-empty value there later switches the approve button to "주문출력".
        fpAIS.Cells(3, 2).Text = "" : fpAIS.Cells(3, 2).ForeColor = Color.Red

        ' Row 4 is doubled in height because its memo cell wraps.
        fpAIS.Rows(4).Height = fpAIS.Rows(4).Height * 2

        '행=4
        ST = util.drSPLIT(ian, "배송자:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "전화번호:", 2, 1000)
        fpAIS.Cells(4, 0).Text = "메모"
        fpAIS.Cells(4, 1).Text = util.vbCr제거(ST2(0))
        fpAIS.Cells(4, 1).CellType = util_Farpoint.TxtCellWordwrap : fpAIS.Cells(4, 1).BackColor = Color.PaleTurquoise
        ' The memo cell is unlocked so the operator can correct it before later steps read it.
        fpAIS.Cells(4, 1).ColumnSpan = 2 : fpAIS.Cells(4, 1).Locked = False
        '작성자 정보준비 : 2014/09/06 (화)
        If ibd.PAPER > 0 Then
            '전체주문에서 작성자 정보 준비
            sql = "SELECT * FROM 전체주문 WHERE SERIAL=" & ibd.PAPER & ""
            ' When ibd.PAPER points at a 전체주문 row, a non-blank 출력물 from that row replaces the
            ' parsed memo text.
            ad = New OleDbDataAdapter(sql, cn1)

            dt = New DataTable : ad.Fill(dt)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item("출력물").ToString.Trim <> "" Then
                    fpAIS.Cells(4, 1).Text = dt.Rows(0).Item("출력물")
                End If
            End If
        End If


        ' str거래처 takes the final memo text. It is the value later compared by is같은주소 against
        ' stored addresses, and it can be replaced by a stored 담당 name.
        str거래처 = fpAIS.Cells(4, 1).Text
        write거래처정보(str거래처, "작성자")
        write메신저거래처(str거래처, "작성자")


        '행=5
        ST = util.drSPLIT(ian, "전화번호:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), " 세액:공란", 2, 1000)
        fpAIS.Rows(5).Height = fpAIS.Rows(5).Height * 2
        fpAIS.Cells(5, 0).Text = "전화연락" : fpAIS.Cells(5, 1).Text = util.vbCr제거(ST2(0))
        write거래처정보(fpAIS.Cells(5, 1).Text, "전화번호")
        ' The depositor is shown unless it is blank on an already-paid order, in which case the
        ' cell is left untouched.
        If ibd.예금주.Trim = "" And ibd.is입금여부 Then
        Else
            fpAIS.Cells(5, 2).Text = ibd.예금주
        End If
        ' The label turns orange-red when the parsed phone text differs from the depositor cell,
        ' or when that cell is empty. This is a plain text comparison, so any spacing difference
        ' also flags.
        If fpAIS.Cells(5, 1).Text <> fpAIS.Cells(5, 2).Text Or fpAIS.Cells(5, 2).Text = "" Then
            fpAIS.Cells(5, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(5, 0).ForeColor = Color.White
        End If

        '행=6
        ST = util.drSPLIT(ian, "세액:공란", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "채우기금액:", 2, 1000)

        ' d is reset here because the item loop below adds sheet counts into it.
        sW = util.STRT(util.vbCr제거(ST2(0)), "약간:", "") : d = 0
        ' When the period contains "월", three marker texts are rewritten into "월분(". The result is
        ' split into three numbers and rebuilt as a zero-padded 4-digit, 2-digit and 2-digit value
        ' joined by "년" and "월".
        If util.drAT("월", sW, False) > 0 Then
            sW = util.STRT(sW, "10장 ", "월초분(")
            sW = util.STRT(sW, "0장", "3개월분(")
            sW = util.STRT(sW, "6장", "6개월분(")

            ST2 = util.drSPLIT(sW, "월분(", 3, 1000)
            sW = util.STRZERO(util.drVAL(ST2(0), True), 4) & "년" & util.STRZERO(util.drVAL(ST2(1), True), 2) & "월" & _
                            util.STRZERO(util.drVAL(ST2(2), True), 2)
        End If


        fpAIS.Cells(6, 0).Text = "파일백업" : fpAIS.Cells(6, 1).Text = util.STRT(sW, "장약간", "")
        write거래처정보(fpAIS.Cells(6, 1).Text, "사용기간")

        If ibd.입금일자.Trim <> "" Then fpAIS.Cells(6, 2).Text = ibd.입금일자4자리DOT
        ' The period is compared with the first 10 characters of the dotted deposit date; a
        ' mismatch or a missing date flags the row.
        If fpAIS.Cells(6, 1).Text <> util.drLEFT(fpAIS.Cells(6, 2).Text, 10) Or fpAIS.Cells(6, 2).Text = "" Then
            fpAIS.Cells(6, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(6, 0).ForeColor = Color.White
        End If

        '행=7
        ST = util.drSPLIT(ian, "파일백업기간:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "입금:", 2, 1000)

        fpAIS.Cells(7, 0).Text = "입금정보"
        ' The "총입금액:" label is stripped so only the amount text remains for comparison with the
        ' deposit cell.
        fpAIS.Cells(7, 1).Text = util.STRT(util.vbCr제거(ST2(0)), "총입금액:", "").Trim
        write거래처정보(fpAIS.Cells(7, 1).Text, "입금금액")

        If ibd.입금일자 <> "" Then
            ' The deposit amount is shown only when a deposit date exists, and it is left editable
            ' in blue.
            fpAIS.Cells(7, 2).Text = util.TRA(ibd.입금액, "콤마해제", "원", -1, -1).Trim
            fpAIS.Cells(7, 2).Locked = False : fpAIS.Cells(7, 2).ForeColor = Color.Blue
        End If

        ' As with the phone row, unequal text or an empty deposit cell marks the row label.
        If fpAIS.Cells(7, 1).Text <> fpAIS.Cells(7, 2).Text Or fpAIS.Cells(7, 2).Text = "" Then
            fpAIS.Cells(7, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(7, 0).ForeColor = Color.White
        End If




        '행=8
        ST = util.drSPLIT(ian, "입금내역:", 2, 1000)

        '-----------------
        If util.drAT("가외상금액", ian, False) > 0 Then
            ST2 = util.drSPLIT(ST(1), " 수금비:", 2, 1000)
        ElseIf util.drAT("세액", ian, False) > 0 Then
            ST2 = util.drSPLIT(ST(1), " 배송자:", 2, 1000)
        Else
            ST2 = util.drSPLIT(ST(1), " 메모:", 2, 1000)
        End If
        '-----------------

        sW = ST2(0) : ST = util.drSPLIT(sW, " ", 0, 1000)

        Dim s2Z, s3, s계정 As String
        Dim n2Z, n3, n4Z, n5단가, n5금액 As Integer

        '(단위주문 하나씩)                      '- - - - - - - - - - - - - - - - - - - - - -
        s2Z = "" : str주문구분 = ""
        ' The five lists are parallel and share one index per recognised item: code, n4Z, count,
        ' unit price and amount. n2Z is only declared, so it starts at zero.
        ibe = New List(Of String) : m_순번목록 = New List(Of Integer) : m_수량목록 = New List(Of Integer)
        m_단가목록 = New List(Of Integer) : m_금액목록 = New List(Of Integer)

        '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -
        For i = 0 To ST.Length - 1
            ' Each space-separated token is split on "장": the left part selects the item kind and
            ' the right part is the count.
            ST2 = util.drSPLIT(ST(i), "장", 2, 1000)

            s3 = ST2(0).Trim : n3 = util.drVAL(ST2(1), True)

            ' Only the first Case whose label matches runs. For token "I장4": s2Z = "A4", n5금액 =
            ' 297 × 4 = 1188, n2Z gains 20 × 4 = 80 and d gains 2. For "E장3": n2Z gains 30 + 2 ×
            ' 20 = 70 and d gains 3.
            Select Case s3
                Case ""
                Case "I"
                    s2Z = "A" & n3 : n4Z = 1204 : n5단가 = 27000 : n5금액 = 297 * n3
                    n2Z = n2Z + (20 * n3)        '- - - - - - - - - - - - - -
                    d = d + (n3 * 0.5)
                Case "E"
                    s2Z = "B" & n3 : n4Z = 1772 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + 30 + ((n3 - 1) * 20)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "II"
                    s2Z = "C" & n3 : n4Z = 1773 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "EE"
                    s2Z = "D" & n3 : n4Z = 1780 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + 30 + ((n3 - 1) * 20)       '- - - - - - - - - - - - - -
                    d = d + n3
                Case "II"
                    s2Z = "E" & n3 : n4Z = 1774 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "IE"
                    s2Z = "F" & n3 : n4Z = 1775 : n5단가 = 27000 : n5금액 = 297 * n3
                    n2Z = n2Z + (20 * n3)        '- - - - - - - - - - - - - -
                    d = d + (n3 * 0.5)
                Case "EI"
                    s2Z = "G" & n3 : n4Z = 1776 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "I"
                    s2Z = "H" & n3 : n4Z = 1777 : n5단가 = 27000 : n5금액 = 297 * n3
                    n2Z = n2Z + (20 * n3)        '- - - - - - - - - - - - - -
                    d = d + (n3 * 0.5)
                Case "CB"
                    s2Z = "I" & n3 : n4Z = 1778 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "J"
                    s2Z = "J" & n3 : n4Z = 1779 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "JJ"
                    s2Z = "K" & n3 : n4Z = 1784 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + 30 + ((n3 - 1) * 20)       '- - - - - - - - - - - - - -
                    d = d + n3
                Case "J"
                    s2Z = "L" & n3 : n4Z = 1785 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "J"
                    s2Z = "M" & n3 : n4Z = 1786 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "EB"
                    s2Z = "다" & n3 : n4Z = 1735 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "CBBB"
                    s2Z = "라" & n3 : n4Z = 1865 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                Case "CB"
                    s2Z = "명" & n3 : n4Z = 1243 : n5단가 = 45000 : n5금액 = 495 * n3
                    n2Z = n2Z + (30 * n3)        '- - - - - - - - - - - - - -
                    d = d + n3
                ' An unknown kind blanks ST2(0) so the token is skipped below, the same way an
                ' empty kind is.
                Case Else : ST2(0) = ""
            End Select
            '='=========================================================================================================
            If ST2(0).Trim <> "" Then

                ' A comma is added except after the last token. If the last tokens are skipped, a
                ' trailing comma remains and is removed after the loop.
                If i = ST.Length - 1 Then
                    str주문구분 = str주문구분 + s2Z
                Else
                    str주문구분 = str주문구분 + s2Z + ","
                End If

                ibe.Add(s2Z) : m_순번목록.Add(n4Z) : m_수량목록.Add(n3) : m_단가목록.Add(n5단가) : m_금액목록.Add(n5금액)

            End If
        Next i

        '무조건 1장은 가격정보 표시
        If str주문구분 = "" Then
            bY = False
            str주문구분 = "A1"
            ibe.Add(str주문구분) : m_순번목록.Add(1200) : m_수량목록.Add(1) : m_단가목록.Add(45000) : m_금액목록.Add(495)
            n2Z = 30 : d = 1
        End If

        If util.drRIGHT(str주문구분, 1) = "," Then str주문구분 = util.drLEFT(str주문구분, str주문구분.Length - 1)


        ' s계정 is the part of the order string before any "/", and it is used as the 계정구분 filter.
        s계정 = util.drSPLIT(str주문구분, "/", 2, 1000)(0)

        s3 = ""
        '--------------


        sql = "SELECT 약어 FROM DR_약어 WHERE " & _
               "거래처=? AND 계정구분=? AND " & _
               "ISNULL(DR_약어.출력물,'1')<>'0' AND DR_약어.일자>='" & util.DTOC(config.x서버시계.AddMonths(-6), False, 0) & "' ORDER BY 일자 DESC"

        ad = New OleDbDataAdapter(sql, cn1)
        ad.SelectCommand.Parameters.AddWithValue("?", read거래처정보("거래처"))
        ad.SelectCommand.Parameters.AddWithValue("?", s계정)
        dt = New DataTable : ad.Fill(dt)
        ' With no such row, the customer's 거래처주소1 is read instead. A non-empty address that does
        ' not contain s계정 raises a red warning and a blocking message box.
        If dt.Rows.Count = 0 Then
            sql = "SELECT  거래처주소1 AS 약어 FROM 거래처 WHERE " & _
                  "거래처=?"

            ad = New OleDbDataAdapter(sql, cn1)
            ad.SelectCommand.Parameters.AddWithValue("?", read거래처정보("거래처"))
            dt = New DataTable : ad.Fill(dt)
            If dt.Rows.Count > 0 Then
                s3 = util.NullToStr(dt.Rows(0).Item("약어")).Trim
                If util.drAT(s계정, s3, False) = 0 Then
                    If s3 <> "" Then
                        lb안내.Text = "★주의 [거래처주소] " & s3 & "  [DB약어] " & s계정
                        lb안내.ForeColor = Color.Red
                        MsgBox(lb안내.Text)
                    End If
                End If
            End If

        End If

        '---------------
        fpAIS.Cells(8, 0).Text = "출력물"
        fpAIS.Cells(8, 1).Text = str주문구분
        ' The order string stays editable so the operator can correct the item codes shown.
        fpAIS.Cells(8, 1).Locked = False : fpAIS.Cells(8, 1).BackColor = Color.PaleTurquoise
        fpAIS.Cells(8, 1).ColumnSpan = 2
        '-------------------------

        '행=9
        ST = util.drSPLIT(ian, "배송자:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "총입금액:", 0, 1000)

        fpAIS.Cells(9, 0).Text = "매수금액"
        fpAIS.Cells(9, 1).Text = ST2(0)
        ' A lone half sheet counts as one. For other values drINT is applied and the price is 2500
        ' per sheet, so d = 3 gives ipaper = 7500.
        If d = 0.5 Then d = 1
        d = util.drINT(d) : ipaper = d * 2500
        ' n2Z is shown capped at 99, so 120 displays as "99분무료".
        fpAIS.Cells(9, 2).Text = util.IntIF(n2Z > 99, 99, n2Z) & "분무료 " & d & "장 " & ipaper

        fpAIS.Cells(9, 2).Locked = False : fpAIS.Cells(9, 2).BackColor = Color.PaleTurquoise

        write거래처정보(d.ToString, "매수")
        ' "입금금액" is written again here with the computed price, after the parsed amount was
        ' written for row 7.
        write거래처정보(ipaper.ToString, "입금금액")

        '행=0
        If util.drAT("(전자", ian, False) > 0 Then
            ST = util.drSPLIT(ian, "(전자 배송자:", 2, 1000)
        Else
            ST = util.drSPLIT(ian, "주문자:", 2, 1000)
        End If


        ST2 = util.drSPLIT(ST(1), "(전자 배송자:", 8, 1000)
        s내용 = ST2(2)

        ' The third part is split on "☆"; its pieces supply the ordering name and the 담당 value.
        ST = util.drSPLIT(s내용, "☆", 0, 1000) : sW = "" : str주문구분 = ""

        ' The FAX branch runs only when a 거래처 is known and there are at least three "☆" pieces.
        ' The last three characters of the text are the split number, and the rest is the name.
        If read거래처정보("거래처") <> "" And ST.Length > 2 Then
            'FAX변환
            s내용 = util.STRT(ST2(2), "FAX변환/", "")
            str주문구분 = util.drRIGHT(s내용, 3) '3가지 변환 번호
            sW = util.drLEFT(s내용, s내용.Length - 3)

            ' Unless iap is "양측", the operator may edit the split number. An answer of two or more
            ' characters rewrites 내용고객 of order m_작업번호, calls icp(cn1) and exits with the grid half
            ' filled. A cancelled InputBox returns "" and falls back to the original three
            ' characters.
            If iap <> "양측" Then
                str주문구분 = InputBox("1. 이면지 분할 번호" & vbLf & "2. 기존2 분할 번호" & vbLf & "3. 전자 모드", "FAX분리기능", str주문구분)
                If str주문구분.Length >= 2 Then
                    sW = util.STRT(s내용, str주문구분, "")
                    Dim cm As OleDb.OleDbCommand = cn1.CreateCommand
                    '--------------------------------------------------------------
                    cm.CommandText = "UPDATE 전체주문 SET " & _
                                    "내용고객=?" & _
                                    " WHERE SERIAL=" & m_작업번호
                    cm.Parameters.AddWithValue("?", util.STRT(ian, ST2(2), sW & "☆FAX=" & str주문구분))
                    cm.ExecuteNonQuery()
                    icp(cn1)
                    Exit Sub
                Else
                    str주문구분 = util.drRIGHT(s내용, 3)
                End If
            End If
        Else
            ' Without the FAX form, the first "☆" piece is the name and the second is the 담당.
            sW = ST(0) : str주문구분 = ST(1)
        End If


        fpAIS.Cells(0, 3).Text = "전체주문처"
        fpAIS.Cells(0, 4).Text = sW : fpAIS.Cells(0, 4).Locked = False : fpAIS.Cells(0, 4).BackColor = Color.PaleTurquoise
        fpAIS.Cells(0, 4).ColumnSpan = 2 : write거래처정보(fpAIS.Cells(0, 4).Text, "전체주문처")

        ' The name label is highlighted when the stored 거래처 and 구매처 keys differ.
        If read거래처정보("거래처") <> read거래처정보("구매처") Then
            fpAIS.Cells(0, 3).BackColor = Color.OrangeRed : fpAIS.Cells(0, 3).ForeColor = Color.White
        End If

        '행=1
        '전체주문사업자번호
        fpAIS.Cells(1, 3).Text = "전체사업자"
        s내용 = util.vbCr제거(ST2(1))

        ' A bare 10-character number is formatted 3-2-5, so "1234567890" becomes "123-45-67890"
        ' (12 chars). Anything still shorter than 12 is treated as absent.
        If util.drAT("전체주문사업", s내용, False) = 0 AndAlso s내용.Length = 10 Then
            s내용 = util.SUBS(s내용, 1, 3) & "-" & _
                        util.SUBS(s내용, 4, 2) & "-" & _
                        util.SUBS(s내용, 6, 5)
        End If

        If s내용.Length < 12 Then
            s내용 = ""
        End If

        fpAIS.Cells(1, 4).Text = s내용.Trim : write거래처정보(fpAIS.Cells(1, 4).Text, "전체주문사업자")

        ' Row 1's left label is flagged when the stored 거래처 and 사업자번호 keys differ.
        If read거래처정보("거래처") <> read거래처정보("사업자번호") Then
            fpAIS.Cells(1, 0).BackColor = Color.OrangeRed : fpAIS.Cells(1, 0).ForeColor = Color.White
        End If


        '행=2
        fpAIS.Cells(2, 3).Text = "전체담당자'"
        fpAIS.Cells(2, 4).Text = str주문구분
        fpAIS.Cells(2, 4).Locked = False : fpAIS.Cells(2, 4).BackColor = Color.PaleTurquoise
        fpAIS.Cells(2, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(2, 4).Text, "전체담당자")

        '행= 3,4,5,6,7 : 거래처정보로딩(cn2)
        F입금내역조회(cn2)

        fpAIS.Cells(3, 3).Text = "전체전화"
        ' The right-hand phone is the text after "전화번호:" in the eighth part, digits only.
        s내용 = util.drSPLIT(ST2(7), "전화번호:", 2, 1000)(1)
        fpAIS.Cells(3, 4).Text = util.F전화숫자만(s내용)
        fpAIS.Cells(3, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(3, 4).Text, "전체전화")

        fpAIS.Cells(4, 3).Text = "메모"
        fpAIS.Cells(4, 4).Text = util.vbCr제거(ST2(3))
        fpAIS.Cells(4, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(4, 4).Text, "메모")
        write메신저거래처(fpAIS.Cells(4, 4).Text, "메모")

        fpAIS.Cells(5, 3).Text = "결제방법"
        ' The fifth part is split on "채우기금액:": the text before it is the payment method and the
        ' text after it is the deposit info.
        fpAIS.Cells(5, 4).Text = util.drSPLIT(ST2(4), "채우기금액:", 2, 1000)(0)
        fpAIS.Cells(5, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(5, 4).Text, "결제방법")

        fpAIS.Cells(6, 3).Text = "입금정보"
        fpAIS.Cells(6, 4).Text = util.drSPLIT(ST2(4), "채우기금액:", 2, 1000)(1)
        fpAIS.Cells(6, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(6, 4).Text, "입금정보")

        fpAIS.Cells(7, 3).Text = "좌동메일"
        fpAIS.Cells(7, 4).Text = util.drSPLIT(ST2(6), "입금내역:", 2, 1000)(1)
        fpAIS.Cells(7, 4).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(7, 4).Text, "좌동메일")


        fpAIS.Cells(8, 3).Text = "외상내역"
        ' Rows 8 and 9 of columns 3–4 are merged so the credit text has two lines of space.
        fpAIS.Cells(8, 3).RowSpan = 2 : fpAIS.Cells(8, 4).RowSpan = 2
        fpAIS.Cells(8, 4).ColumnSpan = 2
        fpAIS.Cells(8, 4).HorizontalAlignment = CellHorizontalAlignment.Center

        ' The credit amount is taken from the whole ian between "가외상금액:" and "수금비:", independent
        ' of the customer split above.
        ST = util.drSPLIT(ian, "가외상금액:", 2, 1000)
        ST2 = util.drSPLIT(ST(1), "수금비:", 2, 1000)
        fpAIS.Cells(8, 4).Text = util.vbCr제거(ST2(0))

        write거래처정보(fpAIS.Cells(8, 4).Text, "외상내역")

        ' The payment state decides the pay-select button's text, the confirm button's colours and
        ' whether approval is allowed now. Later messages overwrite lb안내, so the nothing-ordered
        ' warning wins over the business-number warning, which wins over this one.
        If ibd.is입금여부 Then
            lb안내.Text = "입금확인 완료된 주문입니다"
            lb안내.ForeColor = Color.Blue
            bt입금확인.BackColor = SystemColors.Control : bt입금확인.ForeColor = SystemColors.ControlText : bt입금선택.ForeColor = SystemColors.ControlText
            bt입금선택.Text = "입금해제" : bt용지승인.Text = "입금확인" : bt용지승인.ForeColor = Color.Green
            bt용지승인.Enabled = True
        Else
            lb안내.Text = "입금확인이 필요합니다 ★"
            lb안내.ForeColor = Color.Red
            bt입금확인.BackColor = Color.Red : bt입금확인.ForeColor = Color.White : bt입금선택.ForeColor = Color.DeepPink
            bt입금선택.Text = "입금선택" : bt용지승인.Enabled = False
        End If


        ' Only a non-blank right-hand business number is compared with the left one; the message
        ' names both pairs of name and number.
        If fpAIS.Cells(1, 4).Text <> fpAIS.Cells(1, 1).Text And fpAIS.Cells(1, 4).Text.Trim <> "" Then
            lb안내.Text = "★주의 사업자번호가 틀립니다 " & fpAIS.Cells(1, 1).Text & " <> " & fpAIS.Cells(0, 1).Text _
                            & " , " & fpAIS.Cells(1, 4).Text & " <> " & fpAIS.Cells(0, 4).Text
            lb안내.ForeColor = Color.Red
        End If

        If bY = False Then
            lb안내.Text = "아무 용지도 주문되어 있지 않습니다!!"
            lb안내.ForeColor = Color.Red
        End If

        '주문입력 시 등록했던 고객번호
        If ibd.V고객코드 > 0 Then fpAIS.Cells(1, 5).Text = ibd.V고객코드

        ' With a customer code, that 거래처 row is read. For orders starting with one of the two
        ' bracketed prefixes, the stored values replace left rows 0–3. 표식 = 0 chooses 전체담당자,
        ' otherwise 표식전체담당, as the replacement for the memo and str거래처.
        If ibd.고객코드 > 0 Then
            fpAIS.Cells(1, 2).Text = ibd.고객코드
            sql = "SELECT * FROM 거래처 WHERE 거래처=" & ibd.고객코드


            ad = New OleDbDataAdapter(sql, cn2)
            dt = New DataTable : ad.Fill(dt)

            If dt.Rows.Count > 0 And (util.drLEFT(ian, 7) = "[전자상거래]" Or util.drLEFT(ian, 8) = "[TM영업판매]") Then

                With dt.Rows(0)
                    s담당 = "" : If util.NullToNum(.Item("표식")) = 0 Then s담당 = util.NullToStr(.Item("전체담당자")) Else s담당 = util.NullToStr(.Item("표식전체담당"))
                    fpAIS.Cells(0, 1).Text = util.NullToStr(.Item("전체거래처"))
                    fpAIS.Cells(1, 1).Text = util.NullToStr(.Item("전체사업자"))
                    fpAIS.Cells(2, 1).Text = util.NullToStr(.Item("전체전화"))
                    fpAIS.Cells(3, 1).Text = util.NullToStr(.Item("전체주소"))
                    If s담당.Trim <> "" Then
                        str거래처 = s담당 : fpAIS.Cells(4, 1).Text = str거래처 : write거래처정보(str거래처, "상호")
                    End If
                End With

            End If

        Else
            ' Without a customer code, direct-order rows for s거래처 are read newest first. The query
            ' only runs when s거래처 is longer than 10, otherwise dt stays empty.
            sql = "SELECT * FROM 주문직접관리 WHERE 구분=?"
            sql = sql + " ORDER BY SERNO DESC  "


            ad = New OleDbDataAdapter(sql, cn2)
            ad.SelectCommand.Parameters.AddWithValue("?", s거래처)
            dt = New DataTable : If s거래처.Length > 10 Then ad.Fill(dt)

        End If


        ' The count comes from whichever query filled dt last. In the customer-code branch that is
        ' the 거래처 table, not 주문직접관리.
        Dim iz주문관리 As Integer = dt.Rows.Count

        '----------------------------------------------------
        If ibd.is처리제외여부 Then
            bt입금선택.Enabled = False
            Exit Sub
        End If

        '1. 공급받는자  
        '2. 주 소
        '3. s거래처 와 같으면 주문처
        If iz주문관리 = 1 Then
            ' With exactly one row, its 관리번호 is shown. An address match on 사업장주소 with a non-empty
            ' 주문처 shows 거래처, and a match on 주문처사업장 with a non-empty 담당자 shows 공급받는자, both with
            ' "삭제_" removed. Otherwise a print-mode warning is raised.
            With dt.Rows(0)
                fpAIS.Cells(1, 2).Text = .Item("관리번호")

                If util.NullToStr(.Item("주문처")).Trim <> "" And util.is같은주소(str거래처, util.NullToStr(.Item("사업장주소"))) Then

                    fpAIS.Cells(3, 2).Text = util.STRT(util.NullToStr(.Item("거래처")), "삭제_", "")

                ElseIf util.NullToStr(.Item("담당자")).Trim <> "" And util.is같은주소(str거래처, util.NullToStr(.Item("주문처사업장"))) Then

                    fpAIS.Cells(3, 2).Text = util.STRT(util.NullToStr(.Item("공급받는자")), "삭제_", "")

                Else
                    lb안내.Text = "★주의 용지출력: 주문처와 공급받는자가 다릅니다"
                    lb안내.ForeColor = Color.Red
                    bt용지승인.Text = "용지출력★" : bt용지승인.ForeColor = Color.Blue
                    ToolTip1.SetToolTip(bt용지승인, "한빛인쇄 준비용 출력")
                    bt용지승인.Enabled = True

                    Me.iab = New String() {.Item("관리번호")}
                End If

                ' Any non-empty supplier cell switches the button to "주문출력" and overrides the
                ' warning's button text and colour.
                If fpAIS.Cells(3, 2).Text.Trim <> "" Then
                    bt용지승인.Text = "주문출력"
                    bt용지승인.Enabled = True
                    bt용지승인.ForeColor = Color.Green
                    '-------------------------
                    Me.iab = New String() {.Item("관리번호")}
                End If

            End With
        Else
            ' With zero or several rows, the button enters "주문처리★" mode. iab holds the
            ' 10-character s거래처 when present, otherwise the order name.
            bt용지승인.Text = "주문처리★" : bt용지승인.Enabled = True : bt용지승인.ForeColor = Color.Blue

            If s거래처 <> "" Then
                Me.iab = New String() {s거래처}
            Else
                Me.iab = New String() {str약어}
            End If
        End If

        ' iek runs only when the whole grid was filled and the buttons were decided.
        iek()

    End Sub

End Class
