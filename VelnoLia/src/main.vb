' Searches shipment requests and fills the FpS sheet with one row per record. search builds a
' filter string from the name text, the date pickers, the completion combo and the ordering
' checkbox, then appends it to one joined query. Rows come back through UtilWebService.QryHome,
' are sorted, and each is copied into FpS cells and coloured by its text content. The form-level
' fields below hold per-row scratch values and are overwritten on every row.
Option Strict Off
Option Explicit On

Imports LormeLia

Partial Public Class Desk용지택배승인
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Scratch values for the current row only; each loop pass overwrites them before use.
    ''' </summary>
    Dim H6, H7, H8, H9 As String
    Dim LC, LD, LE, LF, LG, LH As String
    Dim fpU As fp유틸

    Private Sub search(ByVal [iS] As String)

        Dim SQL$ = "", BaeD$
        Dim strBeforeDate As String
        Dim P2 As Integer, n As Integer
        '배송
        Dim I8000 As Decimal
        Dim I0000 As Integer, I7000 As Integer
        ' The name filter doubles single quotes before wrapping the value in a LIKE pattern. For
        ' example, O'Neil becomes O''Neil, so the quote cannot close the SQL string early. An
        ' empty argument adds no name condition.
        If [iS] <> "" Then BaeD = BaeD + " and ((" + 顧.c고객명 + ") like '%" + STRT([iS].Replace("'", "''"), "%", "") + "%')"
        ' strBeforeDate is seven days before dt1 and serves as an extra lower bound on the date
        ' column in cases 0 and 1.
        strBeforeDate = DTOC(dt1.Value.AddDays(-7), False, 0)
        ' The combo's selected index chooses the date rule. An index outside 0 to 2 adds no date
        ' condition at all.
        Select Case cb발송완료.SelectedIndex()
            Case 0 ' 미완료
                BaeD = BaeD + "and('" + DTOC(dt1.Value, False, 0) + "'<=" + 배.c발송요청일 + ") and (" + DTOC(dt2.Value, False, 0) + ">=" + 배.c발송요청일 + _
                ")and (" + 배.c발송요청일 + ">'" + strBeforeDate + "') and(" + 배.c발송확인 + " like '')"
            Case 1 ' 완료
                ' Completed rows must have either a request date above zero or a non-empty
                ' confirmation. The date range then applies to the confirmation column.
                BaeD += " and((" + 배.c발송요청일 + ">0) or (" + 배.c발송확인 + "<>''))"
                BaeD = BaeD + "and('" + DTOC(dt1.Value, False, 0) + "'<=" + 배.c발송확인 + ") and (" + DTOC(dt2.Value, False, 0) + ">=" + 배.c발송확인 + _
                ")and (" + 배.c발송확인 + ">'" + strBeforeDate + "')"
            Case 2 '전체
                BaeD += " and((" + 배.c발송요청일 + ">0) or ( " + 배.c발송확인 + "<>''))"
                ' The "all" case applies the same at-least-one test but no seven-day bound. Its
                ' range is a quoted inclusive comparison on the confirmation column.
                BaeD = BaeD + _
                    "and('" + DTOC(dt1.Value, False, 0) + "'<=" + 배.c발송확인 + " and " + 배.c발송확인 + "<='" + DTOC(dt2.Value, False, 0) + "') "
        End Select
        ' The ordering checkbox always adds exactly one condition, so each search is limited to
        ' either method above zero or method equal to zero.
        If ck주문발송.Checked Then BaeD += " and (" + 배.c발송방법 + ">0)" Else BaeD += " and (" + 배.c발송방법 + "=0)"
        ' The .Item(n) reads below follow this select list by position, so adding or reordering a
        ' column here shifts every index. The computed column strips spaces and keeps the last 4
        ' characters, for example "AB CD EF" becomes "CDEF". The *= joins are legacy outer joins,
        ' so orders without a matching row on those tables still appear.
        SQL = "select " + 배.c로그인ID + "," + 배.c발송확인 + "," + 배.c발송요청일 + "," + 배.c발송방법 + "," + 배.c주문번호 + "," + 배.c우편번호 + "," + 배.c주소 + "," + _
                    排.c배송ID + "," + F.c고객명 + "," + _
                    F.c법인명괄호 + "," + F.c전화번호 + "," + F.c핸드폰 + "," + 배.c속달번호 + "," + 顧.c우편번호 + "," + 顧.c주소 + "," + _
                    F.c배송메모 + "," + 排.c상태 + "," + 排.c송장번호 + "," + 顧.c수신자명2 + "," + 顧.c메모 + "," + 顧.c수취인명동명이인 + "," + 顧.c고객번호세미나 + "," + 顧.c수신자명 + "," + _
                    "right(replace(" + F.c법인명괄호 + ",' ',''),4) as nc법인명괄호," + 排.c분류 + "," + 排.c출고일 + "," + 排.c반품 + "," + F.c기타전화번호 + "," + _
                    FX.c서버SS + "," + FX.c배I + "," + FX.c시작I + "," + 排.c출고I + "," + FX.c청구I + "," + FX.c시작E + "," + FX.c배E + "," + FX.c출고E + "," + FX.c청구E + "," + "CONVERT(varchar(8)," + 懸.c입력일 + ",112) as dt입력일" + _
                    " from " + 懸.t + "," + F.t + "," + 排.t + "," + 顧.t + "," + 배.t + "," + FX.t + "," + 顧서프목록.t + _
                    " where " + 懸.c고객번호 + "=" + F.c고객번호 + " and " + 懸.c주문번호 + "=" + 排.c주문번호 + " and " + 懸.c고객번호 + "=" + 顧.c고객번호 + _
                    " and " + 懸.c고객번호 + "*=" + 배.c고객번호 + " and " + 懸.c주문번호 + "*=" + 배.c주문번호 + " and " + 懸.c고객번호 + "=" + FX.c고객번호 + _
                    " and " + 懸.c고객번호 + "*=" + 顧서프목록.c고객번호 + " and " + 懸.c주문번호 + "*=" + 顧서프목록.c주문번호 + " and " + 顧서프목록.c처방유형 + " like ''" + BaeD + " order by " + 顧.c고객명 + "," + 懸.c입력일 + "," + 懸.c주문번호 + "," + 排.c분류 + "," + 排.c배송ID
        Me.Cursor = Cursors.WaitCursor
        ' The view sort repeats the name and entry-date order, and the loop reads rows through
        ' DefaultView in that order.
        Dim MD As DataTable = UtilWebService.QryHome(SQL, True)
        MD.DefaultView.Sort = 顧.c고객명 + " ASC," + 懸.c입력일 + " ASC"  '오름차순
        ' Setting RowCount to 0 first clears rows left from the previous search before sizing the
        ' sheet to the result.
        FpS.RowCount = 0 : FpS.RowCount = MD.DefaultView.Count
        For P2 = 0 To MD.DefaultView.Count - 1
            With MD.DefaultView(P2) : n = P2
                H6 = NullToStr(.Item(0)) : H7 = NullToStr(.Item(1))
                H8 = NullToStr(.Item(2))
                ' The check column is set only when the first value equals today's server date and
                ' the next two are both empty. Otherwise the cell is left as created.
                If H6 = DTOC(config.x서버시계, False, 0) And H7 = "" And H8 = "" Then FpS.Cells(n, fpU.pos(1, True, True)).Value = True
                FpS.Cells(n, fpU.pos(2, True, True)).Text = NullToStr(.Item(3)) : FpS.Cells(n, fpU.pos(3, True, True)).Text = H6
                FpS.Cells(n, fpU.pos(4, True, True)).Text = SUBS(NullToStr(.Item(4)), 9, 2) : I0000 += drVAL(FpS.Cells(n, fpU.pos(5, True, True)).Text, True)
                If drLEFT(NullToStr(.Item(34)), 5) = DDS Then I7000 += drVAL(FpS.Cells(n, fpU.pos(6, True, True)).Text, True)
                FpS.Cells(n, fpU.pos(7, True, True)).Text = NullToStr(.Item(6)) : FpS.Cells(n, fpU.pos(8, True, True)).Text = H7 : H9 = NullToStr(.Item(7))
                FpS.Cells(n, fpU.pos(9, True, True)).ForeColor = Color.Black : FpS.Cells(n, fpU.pos(10, True, True)).ForeColor = Color.Black
                FpS.Cells(n, fpU.pos(11, True, True)).ForeColor = Color.Black : FpS.Cells(n, fpU.pos(12, True, True)).ForeColor = Color.Black
                FpS.Cells(n, fpU.pos(13, True, True)).ForeColor = Color.Black
                ' Colours are reset to black first, so a row's colour never carries over. Text
                ' containing "전원" wins over "클리닉" because the second test sits in the Else branch.
                If drAT("전원", H7, False) > 0 Then FpS.Cells(n, fpU.pos(9, True, True)).ForeColor = Color.Blue : FpS.Cells(n, fpU.pos(10, True, True)).ForeColor = Color.Blue : FpS.Cells(n, fpU.pos(11, True, True)).ForeColor = Color.Blue : FpS.Cells(n, fpU.pos(12, True, True)).ForeColor = Color.Blue Else If drAT("클리닉", H7, False) > 0 Then FpS.Cells(n, fpU.pos(9, True, True)).ForeColor = Color.Red : FpS.Cells(n, fpU.pos(10, True, True)).ForeColor = Color.Red : FpS.Cells(n, fpU.pos(11, True, True)).ForeColor = Color.Red : FpS.Cells(n, fpU.pos(12, True, True)).ForeColor = Color.Red
                ' The star test runs after the blue and red test, so its orange overrides those
                ' colours on columns 10 and 12.
                If drAT("★", H9, False) > 0 Or drAT("☆", H9, False) > 0 Then FpS.Cells(n, fpU.pos(13, True, True)).ForeColor = Color.Orange : FpS.Cells(n, fpU.pos(10, True, True)).ForeColor = Color.Orange : FpS.Cells(n, fpU.pos(12, True, True)).ForeColor = Color.Orange : FpS.Cells(n, fpU.pos(14, True, True)).ForeColor = Color.Orange
                FpS.Cells(n, fpU.pos(14, True, True)).Text = NullToStr(.Item(8)) : FpS.Cells(n, fpU.pos(15, True, True)).Text = NullToStr(.Item(9)) : FpS.Cells(n, fpU.pos(16, True, True)).Text = NullToStr(.Item(31))
                ' The IsDBNull check comes first so that AndAlso never compares a database null
                ' with 0.
                If Not IsDBNull(.Item(12)) AndAlso .Item(12) = 0 Then FpS.Cells(n, fpU.pos(19, True, True)).Text = "★" Else FpS.Cells(n, fpU.pos(19, True, True)).Text = ""
                FpS.Cells(n, fpU.pos(20, True, True)).Text = NullToStr(.Item(13)) : FpS.Cells(n, fpU.pos(21, True, True)).Text = H8 : FpS.Cells(n, fpU.pos(22, True, True)).Text = NullToStr(.Item(14)) : FpS.Cells(n, fpU.pos(23, True, True)).Text = NullToStr(.Item(15))
                FpS.Cells(n, fpU.pos(24, True, True)).Text = NullToStr(.Item(16)) : FpS.Cells(n, fpU.pos(25, True, True)).Text = NullToStr(.Item(17))
                FpS.Cells(n, fpU.pos(29, True, True)).Text = "" : FpS.Cells(n, fpU.pos(30, True, True)).Text = .Item(21)
                ' Empty values are replaced with placeholder labels so those cells are never
                ' blank. A value of "6" sets the column-31 checkbox and any other value clears it.
                LC = NullToStr(.Item(22)) : LD = NullToStr(.Item(23)) : LE = NullToStr(.Item(33)) : LF = NullToStr(.Item(24)) : LG = NullToStr(.Item(27)) : LH = NullToStr(.Item(28)) : LC = StrIF(LC = "", "우편번호 ", LC) : LD = StrIF(LD = "", "주소 ", LD) : LE = StrIF(LE = "", "수취인 ", LE) : If LH = "6" Then FpS.Cells(n, fpU.pos(31, True, True)).Value = True Else FpS.Cells(n, fpU.pos(31, True, True)).Value = False
                FpS.Cells(n, fpU.pos(32, True, True)).Text = NullToStr(.Item(26)) : FpS.Cells(n, fpU.pos(34, True, True)).Text = NullToStr(.Item(29))
                ' A yellow background flags values starting with any of the five listed prefixes,
                ' and every other value resets the cell to white.
                If drLEFT(LF, 3) = "디마" Or drLEFT(LF, 2) = "종디" Or drLEFT(LF, 3) = "전디" Or drLEFT(LF, 6) = "발송대행" Or drLEFT(LF, 6) = "F-mail" Then FpS.Cells(n, fpU.pos(36, True, True)).BackColor = Color.Yellow Else FpS.Cells(n, fpU.pos(36, True, True)).BackColor = Color.White
                FpS.Cells(n, fpU.pos(37, True, True)).Text = NullToStr(.Item(25))
                FpS.Cells(n, fpU.pos(38, True, True)).Text = NullToStr(.Item(32)) : FpS.Cells(n, fpU.pos(40, True, True)).Text = TRA(NullToNum(.Item(35)), "", "", -1, -1)
                I8000 += NullToNum(.Item(36)) : FpS.Cells(n, fpU.pos(41, True, True)).Text = NullToStr(.Item(5)) : FpS.Cells(n, fpU.pos(42, True, True)).Text = NullToStr(.Item(37))
                FpS.Cells(n, fpU.pos(43, True, True)).Text = NullToStr(.Item(38))
                FpS.Cells(n, fpU.pos(49, True, True)).Text = LC : FpS.Cells(n, fpU.pos(52, True, True)).Text = LD : FpS.Cells(n, fpU.pos(55, True, True)).Text = LE : FpS.Cells(n, fpU.pos(58, True, True)).Text = LF : FpS.Cells(n, fpU.pos(59, True, True)).Text = LG
            End With
        Next
        ' The active cell and selection are set only when rows exist, because an empty sheet has
        ' no cell (0,0).
        If FpS.RowCount > 0 Then FpS.SetActiveCell(0, 0) : FpS.AddSelection(0, 0, 1, 1)
        Me.Text = " 요청 " & FpS.RowCount & " 건"
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
