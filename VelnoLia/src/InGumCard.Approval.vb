Imports System.Data.OleDb

Partial Public Class InGumCard
    Inherits System.Windows.Forms.Form

    Private m포인트설정 As Double

    ''' <summary>
    ''' Handles the approve/cancel button. It builds an sCardInfo from the form fields and sends it
    ''' to the terminal through 카드승인및취소요청. On success it either relabels the existing ledger row as
    ''' cancelled or refunded, or fills the approval fields and saves a payment record through
    ''' 카드결제내역저장. Every early exit leaves p대화결과 at Cancel; only reaching the end sets OK and closes
    ''' the form.
    ''' </summary>
    Private Sub btn승인및취소요청_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인및취소요청.Click
        Dim vLoadform As String

        ' Set first so that any Exit Sub below (the user declines, or the terminal fails) leaves
        ' the dialog result as Cancel.
        p대화결과 = DialogResult.Cancel

        Dim sWork As New sCardInfo

        sWork.CARD_WORK = eCARD_WORK.승인
        ' CARD_KIND is 1 when the cash-receipt radio is checked and 0 otherwise, so one request
        ' structure carries both payment kinds.
        sWork.CARD_KIND = util.IntIF(rd현금영수증.Checked, 1, 0)

        ' The approval date passes through DTOC and then STRT with "T". Today gets the same
        ' treatment below, so the two strings can be compared directly to choose between a
        ' same-day cancel and a refund.
        sWork.CARD_OK_TM6 = STRT(DTOC(dt승인일.Value, False, 0), "T", "")
        sWork.CARD_OK_NO = tb승인번호.Text

        ' Amounts are parsed with drVAL from the text boxes as they currently read; nothing is
        ' recomputed before sending.
        sWork.GUM = drVAL(tb승인금액.Text, True)
        sWork.VAT = drVAL(tb부가세.Text, True)
        sWork.BONGSA = drVAL(tb봉사료.Text, True)
        sWork.과세금액 = drVAL(tb과세금액.Text, True)
        sWork.면세금액 = drVAL(tb면세금액.Text, True)

        sWork.CARD_HALBU = drVAL(cb할부개월수.Text, True)

        sWork.국세청자진발급 = BooIF(ck국세청자진발급.Checked, True, False)
        sWork.사업자번호숫자만 = STRT(tb사업번호.Text, "N", "").Trim

        sWork.is포인트누적표시 = is포인트누적표시

        Dim sRun As New sCardResult
        Dim sql As String

        ' Cancellation branch. The existing approval date and number stay in sWork and go to the
        ' terminal with the request.
        If rd승인취소.Checked Then

            ' A same-day approval is sent as 승인취소 and any other date as 환불. The chosen label in
            ' sql is reused as the confirmation title and as the 회계구분 value written to the ledger.
            ' Example: an approval dated yesterday gives 환불, and the row's 회계구분 becomes "환불".
            If sWork.CARD_OK_TM6 = STRT(DTOC(Today, False, 0), "T", "") Then
                sWork.CARD_WORK = eCARD_WORK.승인취소

                sql = "승인취소"
            Else
                sWork.CARD_WORK = eCARD_WORK.환불

                sql = "환불"
            End If

            vLoadform = "정말로 [ .. ] I/F합니까? "
            ' Answering No sends nothing to the terminal and leaves p대화결과 at Cancel.
            If MsgBox(vLoadform, MsgBoxStyle.YesNo, sql) = MsgBoxResult.No Then Exit Sub

            sRun = 카드승인및취소요청(sWork)

            ' A negative nResult means the terminal rejected or failed the request. Any GONGJI
            ' text is shown as two slices, characters 1–16 and 17–32, so text past 32 characters
            ' is not displayed.
            If sRun.nResult < 0 Then
                If sRun.GONGJI.Trim.Length > 0 Then
                    vLoadform = prtSUBS(sRun.GONGJI, 1, 16)
                    Dim v6 As String = prtSUBS(sRun.GONGJI, 17, 32)
                    Dim bb As String = vLoadform & ControlChars.CrLf & v6
                    MsgBox(bb)
                Else
                    ' When the terminal returns no notice text, SIGN shows a generic failure
                    ' message instead.
                    SIGN("취소실패 !!", 2, "위 안내문구를 포스 PDA에서 기억 후 보고합니다.  ", True, False, True)
                End If

                p대화결과 = DialogResult.Cancel
                Exit Sub
            End If

            '------------------------------------------------------------------------------------------------------

            Dim cn As New OleDbConnection(ConnStr)
            ' The ledger is touched only after the terminal reported success, so a failed cancel
            ' never changes the row.
            cn.Open()

            Dim cmd As OleDbCommand
            cmd = cn.CreateCommand()

            cmd.Parameters.Add("회계구분", OleDbType.VarChar, 50)
            cmd.Parameters.Add("승인일", OleDbType.VarChar, 50)

            cmd.Parameters("회계구분").Value = sql
            cmd.Parameters("승인일").Value = YEAR4(sRun.CARD_OK_TM)

            ' Only 회계구분 of the row selected by p수정코드 changes; the rest of the stored payment
            ' record is kept. p수정코드 is concatenated into the SQL text.
            cmd.CommandText = "UPDATE 수입 SET 회계구분=@회계구분 WHERE 수정코드=" & p수정코드

            Try
                ' The deletion-request flag is set only if the update runs without an exception.
                ' On an exception the message is shown, but the method still continues to the OK
                ' result, since the terminal side already succeeded.
                cmd.ExecuteNonQuery()
                승인취소_성공_전표삭제요청 = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            cn.Close()

            '------------------------------------------------------------------------------------------------------

        Else
            ' A new approval sends no prior approval time or number.
            sWork.CARD_OK_TM6 = ""
            sWork.CARD_OK_NO = ""

            Dim 지출결의 As Boolean = False
            If rd현금영수증.Checked Then
                지출결의 = rd지출증빙.Checked
            End If

            ' The same terminal call as the cancel path, with CARD_WORK left at 승인.
            sRun = 카드승인및취소요청(sWork)

            If sRun.nResult < 0 Then
                If sRun.GONGJI.Trim.Length > 0 Then
                    vLoadform = prtSUBS(sRun.GONGJI, 1, 16)
                    Dim v6 As String = prtSUBS(sRun.GONGJI, 17, 32)
                    Dim bb As String = vLoadform & ControlChars.CrLf & v6
                    MsgBox(bb)
                Else
                    SIGN("승인실패 !!", 2, "위 안내문구를 포스 PDA에서 기억 후 보고합니다.  ", True, False, True)
                End If

                p대화결과 = DialogResult.Cancel
                Exit Sub
            End If

            '------------------------------------------------------------------------------------------------------

            p승인여부 = "Y"

            ' After success, p승인여부 becomes "Y" and the controls are overwritten with the
            ' terminal's reply. 카드결제내역저장 reads these controls rather than sRun, so they must be
            ' filled before it runs.
            bt상태.ForeColor = Color.Red
            ' Characters 1–8 of CARD_OK_TM are parsed by CTOD as the date, and characters 10–17
            ' become the time text; character 9 is not used.
            dt승인일.Value = CTOD(SUBS(sRun.CARD_OK_TM, 1, 8))

            tb승인시각.Text = SUBS(sRun.CARD_OK_TM, 10, 8)
            tb승인번호.Text = sRun.CARD_OK_NO
            tb카드번호.Text = sRun.CARD_NO
            tb카드회사.Text = sRun.CARD_COMP
            tb매입사.Text = sRun.CARD_MCOMP
            tb단말기번호.Text = sRun.CARD_TERMI

            카드결제내역저장(sRun, sWork)

        End If

        ' Reached only after a successful terminal reply on either branch.
        p대화결과 = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Copies the form's slip, printing and receipt state onto a new C카드단말기 and runs go카드승인및취소 with
    ''' the amount from tb승인금액. The returned sCardResult is handed back unchanged.
    ''' </summary>
    Private Function 카드승인및취소요청(ByVal pWork As sCardInfo) As sCardResult
        Dim C단말기 As C카드단말기 = Nothing

        C단말기 = New C카드단말기
        C단말기.mDate = mDate
        C단말기.mJunNo = mJunNo
        C단말기.p판매처 = mCustNo
        C단말기.p판매처Name = tb거래처.Text
        C단말기.InWorkKind = InWorkKind
        C단말기.f전표 = f전표
        C단말기.Fps가상전표 = Fps전표
        C단말기.al미니프린터_인쇄정보 = al미니프린터_인쇄정보
        C단말기.gum수정전 = gum수정전
        C단말기.vat수정전 = vat수정전
        C단말기.is카드영수증인쇄생략 = is카드영수증인쇄생략
        C단말기.is현금영수증 = is현금영수증
        ' A reissue is never requested from this dialog.
        C단말기.is카드영수증재발행 = False
        C단말기.isDR_POS = isDR_POS

        C단말기.is복합결재승인only = is복합결재승인only

        ' p공급자용인쇄 is 0 unless PC_CARD_직인 reads 1. When it does, the value is 2 if pc_재발행옵션 is "Y",
        ' and 1 otherwise.
        If cfg숫자("PC_CARD_직인", "1", "") = 1 Then
            C단말기.p공급자용인쇄 = If(cfgRead("pc_재발행옵션", "", "") = "Y", 2, 1)
        Else
            C단말기.p공급자용인쇄 = 0
        End If

        C단말기.is소득공제 = rd소득공제.Checked
        C단말기.pCardInfo = pWork
        C단말기.cb할부개월수 = cb할부개월수
        C단말기.is포인트누적표시 = is포인트누적표시
        ' PC_dr포스_포인트 is set to "IN" before the terminal call only when isDR_POS is False.
        If isDR_POS = False Then
            cfg("PC_dr포스_포인트", "IN")    '수입
        End If
        카드승인및취소요청 = C단말기.go카드승인및취소(drVAL(tb승인금액.Text, True))

        ' After the call returns, the key is written "out" in every case. Its value is kept first in
        ' m포인트설정, which 카드결제내역저장 reads later.
        m포인트설정 = cfg숫자("PC_dr포스_포인트", "1", "")
        cfg("PC_dr포스_포인트", "out")

    End Function

    ''' <summary>
    ''' Writes one 수입 row from the form controls, which the caller has already filled from the
    ''' terminal reply. It runs an UPDATE when p수정코드 &gt; 0 and an INSERT otherwise. Command errors
    ''' are shown in a message box and not rethrown, so the caller goes on to close the dialog
    ''' either way.
    ''' </summary>
    Private Sub 카드결제내역저장(ByVal pResult As sCardResult, ByVal pWork As sCardInfo)

        Cursor = Cursors.WaitCursor

        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()

        Dim cmd As OleDbCommand
        cmd = cn.CreateCommand()

        ' Parameters are added in the same order as the placeholders in both SQL texts below. OLE
        ' DB binds them by position, not by name, so adding, removing or reordering one needs the
        ' same change in both statements.
        cmd.Parameters.Add("년도", OleDbType.VarChar, 10)
        cmd.Parameters.Add("전표번호", OleDbType.Integer)
        cmd.Parameters.Add("전표일자", OleDbType.Integer)
        cmd.Parameters.Add("회계구분", OleDbType.Integer)

        cmd.Parameters.Add("카드번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("유류카드번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("승인번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("승인단말기", OleDbType.VarChar, 50)
        cmd.Parameters.Add("보험접수번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("환불은행", OleDbType.VarChar, 50)
        cmd.Parameters.Add("승인일|단말기번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("카드사|전문구분", OleDbType.VarChar, 50)

        cmd.Parameters.Add("결제위치", OleDbType.Integer)
        cmd.Parameters.Add("보험담당부서", OleDbType.Integer)
        cmd.Parameters.Add("보험담당직원_팀", OleDbType.Integer)

        cmd.Parameters.Add("보험담당직원_직원", OleDbType.VarChar, 50)
        cmd.Parameters.Add("거래처업체주소", OleDbType.VarChar, 50)
        cmd.Parameters.Add("유대시작번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("유대종료번호", OleDbType.VarChar, 50)
        cmd.Parameters.Add("보험담당직원", OleDbType.VarChar, 50)
        cmd.Parameters.Add("카드결제계정", OleDbType.VarChar, 50)

        cmd.Parameters.Add("과세금액", OleDbType.Decimal)
        cmd.Parameters.Add("부가세", OleDbType.Decimal)
        cmd.Parameters.Add("면세금액", OleDbType.Decimal)
        cmd.Parameters.Add("봉사료", OleDbType.Decimal)
        cmd.Parameters.Add("금액합계", OleDbType.Decimal)


        cmd.Parameters.Add("비고", OleDbType.VarChar, 255)
        cmd.Parameters.Add("회계단위", OleDbType.VarChar, 255)
        cmd.Parameters.Add("매출처", OleDbType.VarChar, 50)
        cmd.Parameters.Add("제조사", OleDbType.VarChar, 255)


        cmd.Parameters("년도").Value = YEAR4(mDate)
        cmd.Parameters("전표번호").Value = mJunNo
        cmd.Parameters("전표일자").Value = 0
        ' 회계구분 is stored as 1 for a cash receipt and 0 for a card, taken from the is현금영수증 field
        ' rather than from the radio button.
        cmd.Parameters("회계구분").Value = util.IntIF(is현금영수증, 1, 0)

        cmd.Parameters("카드번호").Value = tb카드번호.Text
        cmd.Parameters("유류카드번호").Value = ""
        cmd.Parameters("승인번호").Value = tb승인번호.Text

        ' For an approval, 환불은행 is "0" and 승인단말기 holds the DTOC4 date followed by the first 8
        ' characters of the approval time. Otherwise 환불은행 is "8", 승인번호 is blanked, and the cancel
        ' date and time controls are used.
        If rd승인.Checked Then
            cmd.Parameters("환불은행").Value = "0"
            cmd.Parameters("승인단말기").Value = DTOC4(dt승인일.Value, False) + "" + SUBS(tb승인시각.Text.Trim, 1, 8)

            cmd.Parameters("보험접수번호").Value = ""

        Else
            cmd.Parameters("환불은행").Value = "8"

            cmd.Parameters("승인번호").Value = ""
            cmd.Parameters("승인단말기").Value = DTOC4(dt승인취소일.Value, False) + "" + SUBS(tb승인취소시각.Text.Trim, 1, 8)

        End If


        cmd.Parameters("승인일|단말기번호").Value = tb단말기번호.Text
        ' The card company goes through util.ASPACE with width 25, and the acquirer text is
        ' appended after it.
        cmd.Parameters("카드사|전문구분").Value = util.ASPACE(tb카드회사.Text, 25) + tb매입사.Text

        ' The installment month count is stored numerically in 결제위치.
        cmd.Parameters("결제위치").Value = drVAL(cb할부개월수.Text, True)

        cmd.Parameters("보험담당부서").Value = 0
        cmd.Parameters("보험담당직원_팀").Value = mCustNo
        cmd.Parameters("보험담당직원_직원").Value = tb거래처.Text
        cmd.Parameters("거래처업체주소").Value = tb사업번호.Text

        cmd.Parameters("유대시작번호").Value = ""
        cmd.Parameters("유대종료번호").Value = ""
        cmd.Parameters("보험담당직원").Value = ""

        cmd.Parameters("카드결제계정").Value = ""

        cmd.Parameters("과세금액").Value = drVAL(tb과세금액.Text, True)
        cmd.Parameters("부가세").Value = drVAL(tb부가세.Text, True)
        cmd.Parameters("면세금액").Value = drVAL(tb면세금액.Text, True)
        cmd.Parameters("봉사료").Value = drVAL(tb봉사료.Text, True)
        cmd.Parameters("금액합계").Value = drVAL(tb승인금액.Text, True)

        cmd.Parameters("비고").Value = tb비고.Text
        cmd.Parameters("회계단위").Value = ""
        cmd.Parameters("매출처").Value = p승인여부
        cmd.Parameters("제조사").Value = VatUtil.sv공급자대체("", "", "", False, 0)

        ' When PC_dr포스_포인트 reads 2 and the terminal's 금액 differs from the requested GUM, the
        ' terminal's figures replace the form's. VAT, 봉사료 and the total are always replaced; 과세금액
        ' and 면세금액 are replaced only where the form had a nonzero value. Example: 10,000
        ' requested, all taxable, terminal returns 9,000 → 과세금액 and 금액합계 become 9,000 and 면세금액
        ' stays 0.
        If m포인트설정 = 2 Then
            If drVAL(pResult.금액, True) <> pWork.GUM Then

                If drVAL(tb과세금액.Text, True) <> 0 Then
                    cmd.Parameters("과세금액").Value = drVAL(pResult.금액, True)
                End If

                cmd.Parameters("부가세").Value = drVAL(pResult.VAT, True)

                If drVAL(tb면세금액.Text, True) <> 0 Then
                    cmd.Parameters("면세금액").Value = drVAL(pResult.금액, True)
                End If

                cmd.Parameters("봉사료").Value = drVAL(pResult.봉사료, True)
                cmd.Parameters("금액합계").Value = drVAL(pResult.금액, True)

            End If
        End If

        ' A positive p수정코드 selects the existing row to overwrite; zero or less inserts a new one.
        If p수정코드 > 0 Then

            cmd.CommandText = "UPDATE 수입 SET 년도=@년도, 전표번호=@전표번호, 전표일자=@전표일자, 회계구분=@회계구분, " &
                              "카드번호=@카드번호, 유류카드번호=@유류카드번호, 승인번호=@승인번호, 승인단말기=@승인단말기, 보험접수번호=@보험접수번호, 환불은행=@환불은행, " &
                              "승인일|단말기번호=@승인일|단말기번호, 카드사|전문구분=@카드사|전문구분, 결제위치=@결제위치, 보험담당부서=@보험담당부서, 보험담당직원_팀=@보험담당직원_팀, " &
                              "보험담당직원_직원=@보험담당직원_직원, 거래처업체주소=@거래처업체주소, 유대시작번호=@유대시작번호, 유대종료번호=@유대종료번호, 보험담당직원=@보험담당직원, 카드결제계정=@카드결제계정, " &
                              "과세금액=@과세금액, 부가세=@부가세, 면세금액=@면세금액, 봉사료=@봉사료, 금액합계=@금액합계, " &
                              "비고=@비고, 회계단위=@회계단위, 매출처=@매출처, 제조사=@제조사 WHERE 수정코드=" & p수정코드
        Else
            cmd.CommandText = "INSERT INTO 수입 ( " &
                              "년도, " &
                              "전표번호, " &
                              "전표일자, " &
                              "회계구분, " &
                              "카드번호, " &
                              "유류카드번호, " &
                              "승인번호, " &
                              "승인단말기, " &
                              "보험접수번호, " &
                              "환불은행, " &
                              "승인일|단말기번호, " &
                              "카드사|전문구분, " &
                              "결제위치, " &
                              "보험담당부서, " &
                              "보험담당직원_팀, " &
                              "보험담당직원_직원, " &
                              "거래처업체주소, " &
                              "유대시작번호, " &
                              "유대종료번호, " &
                              "보험담당직원, " &
                              "카드결제계정, " &
                              "과세금액, " &
                              "부가세, " &
                              "면세금액, " &
                              "봉사료, " &
                              "금액합계, " &
                              "비고, " &
                              "회계단위, " &
                              "매출처, " &
                              "제조사" &
                              ") VALUES ( " &
                              "@년도, " &
                              "@전표번호, " &
                              "@전표일자, " &
                              "@회계구분, " &
                              "@카드번호, " &
                              "@유류카드번호, " &
                              "@승인번호, " &
                              "@승인단말기, " &
                              "@보험접수번호, " &
                              "@환불은행, " &
                              "@승인일|단말기번호, " &
                              "@카드사|전문구분, " &
                              "@결제위치, " &
                              "@보험담당부서, " &
                              "@보험담당직원_팀, " &
                              "@보험담당직원_직원, " &
                              "@거래처업체주소, " &
                              "@유대시작번호, " &
                              "@유대종료번호, " &
                              "@보험담당직원, " &
                              "@카드결제계정, " &
                              "@과세금액, " &
                              "@부가세, " &
                              "@면세금액, " &
                              "@봉사료, " &
                              "@금액합계, " &
                              "@비고, " &
                              "@회계단위, " &
                              "@매출처, " &
                              "@제조사 " &
                              ")"
        End If

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        cn.Close()

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Both radios share this handler, so the cash-receipt option group is shown exactly while the
    ''' cash-receipt radio is checked.
    ''' </summary>
    Private Sub rd결제구분_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd신용카드.CheckedChanged, rd현금영수증.CheckedChanged
        gb현금영수증.Visible = rd현금영수증.Checked
    End Sub

    ''' <summary>
    ''' Persists pc_print_on as 1 or 0, and allows the approval-only option only while supplier-copy
    ''' printing is on.
    ''' </summary>
    Private Sub ck공급자용인쇄_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck공급자용인쇄.CheckedChanged
        cfg("pc_print_on", util.IntIF(ck공급자용인쇄.Checked, 1, 0))
        ck승인내역만인쇄.Enabled = ck공급자용인쇄.Checked
    End Sub

    Private Sub ck품목외발행_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck품목외발행.CheckedChanged
        cfg("pc_ck품목외발행", util.IntIF(ck품목외발행.Checked, 1, 0))
    End Sub

    Private Sub ck품목관리코드인쇄_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck품목관리코드인쇄.CheckedChanged
        cfg("pc_품목관리코드인쇄", util.IntIF(ck품목관리코드인쇄.Checked, 1, 0))
    End Sub

    ''' <summary>
    ''' Zero-rated entry: VAT is forced to 0, and the taxable amount becomes the total minus the
    ''' tax-free amount, the service charge and the now-zero VAT. Example: 11,000 total, 1,000
    ''' tax-free, 500 service → 과세금액 9,500, formatted by TRG with xxPICGUM.
    ''' </summary>
    Private Sub 영세_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt영세.Click
        Dim xn금액합계 As Decimal

        tb부가세.Text = 0

        xn금액합계 = drVAL(tb승인금액.Text, True) - drVAL(tb면세금액.Text, True) - drVAL(tb봉사료.Text, True) - drVAL(tb부가세.Text, True)

        tb과세금액.Text = TRG(xn금액합계, xxPICGUM, "S")
    End Sub

    Private Sub ck승인내역만인쇄_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck승인내역만인쇄.CheckedChanged
        ' Stores "1" when checked and an empty string when not, unlike the 1/0 values saved by the
        ' other option handlers.
        cfg("pc_영수증인쇄", StrIF(ck승인내역만인쇄.Checked, "1", ""))
    End Sub

    ''' <summary>
    ''' Attached only to tb면세금액. Whenever drAT finds "." or "-" in the text, one backspace
    ''' keystroke is sent through SendKey, which erases the character just typed.
    ''' </summary>
    Private Sub 숫자만(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb면세금액.TextChanged

        Dim tb As TextBox = CType(sender, TextBox)
        Dim str = tb.Text
        If drAT(".", str, False) > 0 OrElse drAT("-", str, False) > 0 Then

            Call SendKey("{BACKSPACE}")

        End If
    End Sub

End Class
