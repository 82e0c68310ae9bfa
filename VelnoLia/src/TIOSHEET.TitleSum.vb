Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    '입출고발생금액파일용
    '-----------------------------------------------------------------------

#Region "Form 코드로 생성 컨트럴"

#End Region

    ' 창제목 출력
    Public Function F창제목(Optional ByVal is거래광고용 As Boolean = False) As String
        ' The title starts with the entry header, and a figures part is added only for sales kinds
        ' (1, 3, 19, 22) or purchase kinds (2, 4, 23). Other kinds get the header alone.
        Dim Str As String
        Dim 복수작업사명 As String
        ' Both exits trim Str, so these leading spaces never reach the result.
        Str = Space(10)
        Select Case InWorkKind
            Case 1, 3, 19, 22
                If Util.cfg숫자("VAT면세여부세우기") = 8 Then
                    Str += "VAT부과액 : " & TRG(Panvat(RSUMEX, RSUMVAT), xxPICGUM).Trim & "  [과세 " & TRG(RSUMEX과세, xxPICGUM).Trim & " 면세 " & TRG(RSUMEX면세, xxPICGUM).Trim
                Else
                    ' The headline total is the outgoing part plus the net-sales part. For
                    ' example, an outgoing part of 110,000 and a net-sales part of -11,000 give
                    ' 99,000.
                    Str += "부가세포함금액 : " & TRG(Panvat(RSUMEX, RSUMVAT) + Panvat(RBAN_IB, RBAN_IBVAT) + RJI_BAN, xxPICGUM).Trim & "  [순매출 " & TRG(Panvat(RBAN_IB, RBAN_IBVAT) + RJI_BAN, xxPICGUM).Trim & " 출고 " & TRG(Panvat(RSUMEX, RSUMVAT), xxPICGUM).Trim
                End If
            Case 2, 4, 23
                ' On the purchase side, the headline total is the purchase part plus the
                ' net-purchase part.
                Str += "부가세포함금액 : " & TRG(Panvat(RSUMIN, RSUMIBVAT) + Panvat(RBAN_EX, RBAN_EXVAT), xxPICGUM).Trim & "  [순매입 " & TRG(Panvat(RBAN_EX, RBAN_EXVAT), xxPICGUM).Trim & " 매입 " & TRG(Panvat(RSUMIN, RSUMIBVAT), xxPICGUM).Trim
        End Select
        ' For advertising use, only the figures text is returned, and the form's Text is left as
        ' it was.
        If is거래광고용 = True Then Return Str.Trim

        복수작업사명 = "(" : If xl복수공급자.Count > 1 Then 복수작업사명 = "[작업사:" + (n메인로고폼.lb사용회사.Text) + "]("
        ' This sets the form's caption as a side effect and returns the same string.
        Text = "▣" + cb입력구분.Text + "No. [" + Util.YEAR4(mDate) + "-" + CStr(mJunNo) + "] " + lb상호.Text + 복수작업사명 + lb사원.Text + ")  " + lb지판.Text + " " + Str.Trim
        Return Text
    End Function

    ''' <summary>
    ''' The title is rebuilt first, so it always matches the same totals that the labels show next.
    ''' </summary>
    Sub SumDisp(Optional ByVal InitZero As Boolean = False)
        Dim arr As Integer()
        If InitZero Then initSum()
        F창제목()

        ' Balances are shown only for these kinds, and for kind 26 only when svFJIJAN = 2.
        arr = New Integer() {1, 2, 3, 4, 13, 14, 16, 17, 18, 19, 20, 21, 22, 23}
        If Util.ASCAN(arr, InWorkKind) > -1 Or ((InWorkKind = 26) And (svFJIJAN = 2)) Then
            lb전잔액.Text = "당월잔고"
            lb잔액.Text = "순잔고총계"
            If InWorkKind = 22 Or InWorkKind = 23 Or ((InWorkKind = 26) And (svFJIJAN = 2)) Then
                ' In this branch lb잔액값 is filled later by the kind-specific case (22, 23 or 26).
                lb전잔액값.Text = TRG(mCust2_JUNJAN, xxPICGUM)
                If mJi > 0 Then
                    If DBUtil.GuraeRead("TDG업체", mJi) = 1 Then lb전잔액값.Text = "임대"
                End If
            Else
                lb전잔액값.Text = TRG(mCust_JUNJAN, xxPICGUM)
                ' For example, a previous balance of 500,000 and a current-entry change of 120,000
                ' show a net total of 620,000.
                lb잔액값.Text = TRG(mCust_JUNJAN + RCUSTJAN, xxPICGUM)
                If mCust > 0 Then
                    If DBUtil.GuraeRead("TD거래처", mCust) = 1 Then lb전잔액값.Text = "임대"
                End If
            End If
        Else
            ' The balance captions and the net total are cleared for kinds that keep no balance.
            lb전잔액.Text = ""
            lb잔액.Text = ""
            lb잔액값.Text = ""
        End If

        ' This list adds kind 15 to the balance list, so kind 15 shows quantities but no balances.
        arr = New Integer() {1, 2, 3, 4, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23}
        If Util.ASCAN(arr, InWorkKind) > -1 Then
            lb총수량합계.Text = "총수량:" + ALLTRIM(TRA(RSUMEXEA, "000000" + xxPICEA))
            If cfgFJUNINP5 = 5 Then '박스입력관리시스템
                lb총무게.Text = "총박스:" + ALLTRIM(TRA(R박스재고독립, xxPIC박스))
            Else
                ' If the check fails, lb총무게 keeps whatever text it already had.
                If drAT("CD상품", fpS.Columns.Get(f.pos("A", True)).Label) > 0 Then lb총무게.Text = "총무게:" + ALLTRIM(TRA(R무게, xxPICPR))
            End If
        Else
            lb총수량합계.Text = ""
            lb총무게.Text = ""
        End If

        ' Every kind reuses the same value labels, so the captions are rewritten together with the
        ' values.
        Select Case InWorkKind
            Case 1, 3
                lb출고액값.Text = TRG(RSUMEX, xxPICGUM)
                lb부가세값.Text = TRG(RSUMVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMEX + RSUMVAT, xxPICGUM)
                lb입금액값.Text = TRG(RGIN + RDGIN, xxPICGUM)
                lb출고액.Text = "출고액"
                lb입금액.Text = "영수액"
                lb부가세.Text = "부가세"
            Case 2, 4
                lb출고액값.Text = TRG(RSUMIN, xxPICGUM)
                lb부가세값.Text = TRG(RSUMIBVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMIN + RSUMIBVAT, xxPICGUM)
                lb입금액값.Text = TRG(RGOUT + RDGOUT, xxPICGUM)
                lb출고액.Text = "매입액"
                lb입금액.Text = "출금액"
                lb부가세.Text = "매입세"
            ' Returns (kinds 7 and 8) have no receipt, so the receipt label and its caption are
            ' blanked.
            Case 7, 8
                lb출고액값.Text = TRG(RSUMBI, xxPICGUM)
                lb부가세값.Text = TRG(RSUMBIVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMBI + RSUMBIVAT, xxPICGUM)
                lb입금액값.Text = ""
                lb출고액.Text = "반송액"
                lb입금액.Text = ""
                lb부가세.Text = "반송세"
            Case 13
                lb출고액값.Text = TRG(RSUMJU, xxPICGUM)
                lb부가세값.Text = TRG(RSUMJUVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMJU + RSUMJUVAT, xxPICGUM)
                lb입금액값.Text = ""
                lb출고액.Text = "조정액"
                lb입금액.Text = ""
                lb부가세.Text = "조정세"
            Case 14
                lb출고액값.Text = TRG(RSUMJK, xxPICGUM)
                lb부가세값.Text = TRG(RSUMJKVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMJK + RSUMJKVAT, xxPICGUM)
                lb입금액값.Text = ""
                lb출고액.Text = "조정액"
                lb입금액.Text = ""
                lb부가세.Text = "조정세"
            ' Kind 15 carries no VAT, and it also blanks the net-balance caption set earlier.
            Case 15
                lb출고액값.Text = TRG(RBONJO, xxPICGUM)
                lb부가세값.Text = ""
                lb합계금액값.Text = TRG(RBONJO, xxPICGUM)
                lb입금액값.Text = ""
                lb잔액.Text = ""
                lb출고액.Text = "수금액"
                lb입금액.Text = ""
                lb부가세.Text = ""
            Case 16, 20
                lb출고액값.Text = TRG(RHAJO, xxPICGUM)
                lb부가세값.Text = TRG(RHAJOVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RHAJO + RHAJOVAT, xxPICGUM)
                lb입금액값.Text = ""
                lb출고액.Text = "수금액"
                lb입금액.Text = ""
                lb부가세.Text = "VAT"
            ' The net amount is the amount minus the fee. For example, 100,000 with a 3,000 fee
            ' shows 97,000.
            Case 17, 26
                lb출고액값.Text = TRG(RJI_EX, xxPICGUM)
                lb부가세값.Text = TRG(RJI_SUSU, xxPICGUM)
                lb합계금액값.Text = ""
                lb입금액값.Text = TRG(RJI_EX - RJI_SUSU, xxPICGUM)
                lb출고액.Text = "입금액"
                lb입금액.Text = "실수금"
                lb부가세.Text = "수수료"
                If InWorkKind = 26 And svFJIJAN = 2 Then
                    ' The balance is the second previous balance plus the net amount. For example,
                    ' 200,000 + 97,000 gives 297,000.
                    lb잔액값.Text = TRG(mCust2_JUNJAN + RJI_EX - RJI_SUSU, xxPICGUM)
                End If

            Case 18
                lb출고액값.Text = TRG(RJI_IN, xxPICGUM)
                lb부가세값.Text = TRG(RJI_SUSU, xxPICGUM)
                lb합계금액값.Text = ""
                lb입금액값.Text = TRG(RJI_IN - RJI_SUSU, xxPICGUM)
                lb출고액.Text = "출금액"
                lb입금액.Text = "실지급"
                lb부가세.Text = "수수료"
            Case 19
                lb출고액값.Text = TRG(RJI_PAN, xxPICGUM)
                lb부가세값.Text = TRG(RJI_SUSU, xxPICGUM)
                lb합계금액값.Text = ""
                lb입금액값.Text = TRG(RJI_PAN - RJI_SUSU, xxPICGUM)
                lb출고액.Text = "판매액"
                lb입금액.Text = "실수금"
                lb부가세.Text = "수수료"
            Case 21
                lb출고액값.Text = TRG(RSUMSJ, xxPICGUM)
                lb부가세값.Text = TRG(RSUMSJVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RSUMSJ + RSUMSJVAT, xxPICGUM)
                lb입금액값.Text = ""
                lb출고액.Text = "지출액"
                lb입금액.Text = ""
                lb부가세.Text = "지출세"
            Case 22
                lb출고액값.Text = TRG(RJI_PAN, xxPICGUM)
                lb부가세값.Text = TRG(RSUMVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RJI_PAN + RSUMVAT, xxPICGUM)
                lb입금액값.Text = TRG(RGIN + RDGIN + RJI_INGUM, xxPICGUM)
                ' For example, 200,000 + 50,000 + 5,000 - 30,000 - 0 - 0 gives 225,000, because
                ' sales raise the balance and receipts lower it.
                lb잔액값.Text = TRG(mCust2_JUNJAN + RJI_PAN + RSUMVAT - RGIN - RDGIN - RJI_INGUM, xxPICGUM)
                lb출고액.Text = "판매액"
                lb입금액.Text = "수금액"
                lb부가세.Text = "부가세"
            Case 23
                lb출고액값.Text = TRG(RJI_GU, xxPICGUM)
                lb부가세값.Text = TRG(RSUMIBVAT, xxPICGUM)
                lb합계금액값.Text = TRG(RJI_GU + RSUMIBVAT, xxPICGUM)
                lb입금액값.Text = TRG(RGOUT + RDGOUT + RJI_OUTGUM, xxPICGUM)
                ' On the purchase side the signs reverse. For example, 200,000 - 40,000 - 4,000 +
                ' 30,000 gives 186,000.
                lb잔액값.Text = TRG(mCust2_JUNJAN - RJI_GU - RSUMIBVAT + RGOUT + RDGOUT + RJI_OUTGUM, xxPICGUM)
                lb출고액.Text = "매입액"
                lb입금액.Text = "출금액"
                lb부가세.Text = "매입세"
        End Select

    End Sub

End Class
