Option Explicit On
Imports VelnoLia.config
Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four values are parsed from the current row by prcAfterCharAt and kept in fields
    ''' between calls, so each later edit rereads them before using them.
    ''' </summary>
    Private dblm수량 As Decimal
    Private dblm단가 As Decimal
    Private dblm부가가치세금액 As Decimal
    Private dblm변경후금액 As Decimal
    ''' <summary>
    ''' Holds {row, col, text} of the cell prcAfterCharAt last recalculated; an empty array means
    ''' nothing is waiting to be written back.
    ''' </summary>
    Private AFTERvar As Object()
    ''' <summary>
    ''' Until this is True, changing cb과세면세영세 does not call F읽기.
    ''' </summary>
    Private bFormLoad As Boolean
    ''' <summary>
    ''' Column indexes in FpS매출 that prcAfterCharAt compares with the edited column to pick its
    ''' recalculation.
    ''' </summary>
    Private c진행상태 As Integer
    Private c일자 As Integer
    Private c수량 As Integer
    Private c단가 As Integer
    Private c부가세포함금액 As Integer
    Private cVAT As Integer
    Private c적요 As Integer

    ''' <summary>
    ''' The members take the implicit Byte values 0 (승인번호) through 11 (비고) in the order listed.
    ''' </summary>
    Enum 품목2ndSheet As Byte
        승인번호
        품목순번
        공급자등록번호
        공급받는자등록번호
        일자
        품목명
        규격
        수량
        단가
        공급가액
        세액
        비고
    End Enum
    ''' <summary>
    ''' Writes the text recorded by prcAfterCharAt back into its cell when the grid loses focus,
    ''' then empties the record so it is applied only once.
    ''' </summary>
    Private Sub XVAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp매출.LostFocus
        If AFTERvar.Length > 0 Then
            FpS매출.Cells(AFTERvar(0), AFTERvar(1)).Text = AFTERvar(2)
            AFTERvar = New Object() {}
        End If
    End Sub
    ''' <summary>
    ''' Recalculates one row of FpS매출 after the cell at col changes, then records that cell for the
    ''' LostFocus handler and re-totals the sheet through sum_fpS.
    ''' </summary>
    Private Sub prcAfterCharAt(ByVal row As Integer, ByVal col As Integer)
        AFTERvar = New Object() {}
        Dim sValue As String
        Dim sValue2 As String
        sValue = FpS매출.Cells(row, c수량).Text.Trim
        sValue2 = FpS매출.Cells(row, c단가).Text.Trim
        ' Only rows 13 to 16 are recalculated; any other row just leaves AFTERvar empty.
        If row >= 13 And row <= 16 Then
            dblm수량 = drVAL(sValue, True)
            dblm단가 = drVAL(sValue2, True)
            dblm부가가치세금액 = drVAL(FpS매출.Cells(row, c부가세포함금액).Text, True)
            dblm변경후금액 = drVAL(FpS매출.Cells(row, cVAT).Text, True)

            Select Case col
                ' Edits in these columns, and in c적요, change no cells but are still recorded and
                ' re-totalled.
                Case c진행상태, c일자
                Case c수량
                    ' An empty quantity leaves the amount untouched; otherwise amount = quantity ×
                    ' price, e.g. 3 × 1,500 = 4,500.
                    If sValue.Length > 0 Then
                        FpS매출.Cells(row, c수량).Text = TRA(dblm수량, xxPICEA)
                        FpS매출.Cells(row, c부가세포함금액).Text = TRA(dblm수량 * dblm단가, xxPICGUM)
                    End If
                Case c단가
                    If sValue2.Length > 0 Then
                        FpS매출.Cells(row, c단가).Text = TRA(dblm단가, xxPICPR)
                        FpS매출.Cells(row, c부가세포함금액).Text = TRA(dblm수량 * dblm단가, xxPICGUM)
                    End If
                Case c부가세포함금액
                    FpS매출.Cells(row, c부가세포함금액).Text = TRA(dblm부가가치세금액, xxPICGUM)
                    FpS매출.Cells(row, c부가세포함금액).Value = TRA(dblm부가가치세금액, xxPICGUM)
                    Dim v As Decimal
                    Dim v2 As Decimal
                    ' Splits a tax-inclusive total into supply and tax: 11,000 / 1.1 gives 10,000
                    ' as the amount and 1,000 as the VAT.
                    If rd비과세.Checked And ck비과세나누기.Checked Then
                        '부과세액이 과세공급가액의 10% 이면		부가가치세 보통일관식
                        '부과세액이 과세공급가액의 10%와 다르면	부가가치세 역행일괄식 
                        v = ROUND(Convert.ToDouble(dblm부가가치세금액) / 1.1, 0)
                        v2 = dblm부가가치세금액 - v
                        FpS매출.Cells(row, c부가세포함금액).Text = TRA(v, xxPICGUM)
                        FpS매출.Cells(row, cVAT).Text = TRA(v2, xxPICGUM)
                    ElseIf dblm변경후금액 = 0 And Not rd면세.Checked And Not rd영세.Checked And svFBUGA > 0 Then
                        FpS매출.Cells(row, cVAT).Text = TRA(dblm부가가치세금액 * svFBUGA, xxPICGUM)
                    End If
                Case cVAT
                    ' An entry larger than 1 in size is kept as the VAT itself; an entry from -1
                    ' to 1 is taken as a rate, so 0.1 on an amount of 20,000 gives 2,000.
                    If dblm변경후금액 > 1 Or dblm변경후금액 < -1 Then
                        FpS매출.Cells(row, cVAT).Text = TRA(dblm변경후금액, xxPICGUM)
                    Else
                        FpS매출.Cells(row, cVAT).Text = TRA(dblm부가가치세금액 * dblm변경후금액, xxPICGUM)
                    End If
                Case c적요
            End Select
            AFTERvar = New Object() {row, col, FpS매출.Cells(row, col).Text}
            sum_fpS(FpS매출)
        End If
    End Sub


    Private Sub Fp매출_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp매출.Validated
    End Sub
    Private Sub Fp매출_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Fp매출.Validating

    End Sub
    ''' <summary>
    ''' 수금액기준 and 미발행분 exclude each other; checking one clears the other, while unchecking changes
    ''' nothing.
    ''' </summary>
    Private Sub ck수금액기준_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck수금액기준.CheckedChanged
        If ck수금액기준.Checked Then ck미발행분.Checked = False
    End Sub
    Private Sub ck미발행분_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck미발행분.CheckedChanged
        If ck미발행분.Checked Then ck수금액기준.Checked = False
    End Sub

    Private Sub cb과세면세영세_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb과세면세영세.SelectedIndexChanged
        If Not bFormLoad Then Exit Sub
        F읽기("")
    End Sub
    ''' <summary>
    ''' Takes the business number from the active row of fpS and opens the lookup only when
    ''' util.DATAREAD휴폐업 returns True.
    ''' </summary>
    Private Sub bt사업자조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm휴폐업사업자번호조회.Click
        Dim 사업자번호 As String
        If fpS.RowCount > 0 Then
            Dim row As Integer = fpS.ActiveRowIndex
            사업자번호 = fpS.Cells(row, f.pos("사업자번호", True, True)).Text
        End If
        If util.DATAREAD휴폐업(사업자번호) = True Then
            Dim 상호 As String = "" : util.휴폐업사업자번호조회(사업자번호, 상호, True)
        End If
    End Sub
    Private Sub bt사업자조회_Click2(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt휴폐업사업자번호조회.Click
        ' This button reads the number from the fixed cell at row 2, column 20 of FpS매출 instead of
        ' from fpS.
        Dim 사업자번호 As String = FpS매출.Cells(2, 20).Text.Trim
        If util.DATAREAD휴폐업(사업자번호) = True Then
            Dim str상호 As String = "" : util.휴폐업사업자번호조회(사업자번호, str상호, True)
        End If
    End Sub

    Private Sub XVAT_bt사업자조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사업자조회.Click
        ' The bt사업자조회 button reuses the context-menu handler, so it also works on the active row
        ' of fpS.
        bt사업자조회_Click(sender, e)
    End Sub

    Private Sub bt전자계산서자료복원_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전자계산서자료복원.Click
        ' This local f hides the form's f field inside this method; the restore range comes from
        ' dt1 and dt2.
        Dim f As New frm자료초기화
        f.F전자계산서자료복원(util.DTOC4(dt1.Value, False), util.DTOC4(dt2.Value, False))
    End Sub
    Private Sub bt전자계산서수신인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전자계산서수신인쇄.Click
        Dim f As New eTaxPrn
        f.ShowDialog()
    End Sub
    Private Sub bt오늘_Click(sender As Object, e As EventArgs) Handles bt오늘.Click
        ' Uses the system date Today, while 금월 and 금주 work from x가상시계.
        dt거래검색1.Value = Today
        dt거래검색2.Value = Today
    End Sub
    Private Sub bt금월_Click(sender As System.Object, e As System.EventArgs) Handles bt금월.Click
        Try
            ' Start is the first eight characters of the date text followed by 01; end comes from
            ' util.ENDDAY; any exception is swallowed, which can leave only the first picker
            ' changed.
            dt거래검색1.Value = util.CTOD(util.drLEFT(util.DTOC(x가상시계, False, 0), 8) & "01")
            dt거래검색2.Value = util.CTOD(util.ENDDAY(util.DTOC(x가상시계, False, 0)))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt전월_Click(sender As System.Object, e As System.EventArgs) Handles bt전월.Click
        Try
            ' Steps back one month from the current start: 15 March gives 1 February, and the end
            ' is derived from that new start.
            dt거래검색1.Value = util.CTOD(util.drLEFT(util.DTOC(dt거래검색1.Value.AddMonths(-1), False, 0), 8) & "01")
            dt거래검색2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt거래검색1.Value, False, 0)))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt전주_Click(sender As System.Object, e As System.EventArgs) Handles bt전주.Click
        ' DayOfWeek counts Sunday as 0, so a Wednesday (3) moves back 3 + 7 = 10 days to the
        ' Sunday of the previous week; the end is that Sunday plus 6 days.
        Dim 일 As Integer = dt거래검색1.Value.DayOfWeek
        Try
            dt거래검색1.Value = util.CTOD(util.DTOC(dt거래검색1.Value.AddDays(-1 * 일 - 7), False, 0))
            dt거래검색2.Value = dt거래검색1.Value.AddDays(6)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt전일_Click(sender As System.Object, e As System.EventArgs) Handles bt전일.Click
        Try
            ' Moves the start back one day and makes the range that single day.
            dt거래검색1.Value = util.CTOD(util.DTOC(dt거래검색1.Value.AddDays(-1), False, 0))
            dt거래검색2.Value = dt거래검색1.Value
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt금주_Click(sender As System.Object, e As System.EventArgs) Handles bt금주.Click
        ' Sets the Sunday-to-Saturday week around x가상시계: on a Tuesday (2) the range is 2 days back
        ' to 4 days ahead.
        Dim 일 As Integer = x가상시계.DayOfWeek
        Try
            dt거래검색1.Value = util.CTOD(util.DTOC(x가상시계.AddDays(-1 * 일), False, 0))
            dt거래검색2.Value = util.CTOD(util.DTOC(x가상시계.AddDays(6 - 일), False, 0))
        Catch ex As Exception

        End Try
    End Sub
End Class
