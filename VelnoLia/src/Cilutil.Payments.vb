Option Strict Off
Option Explicit On

Imports LormeLia
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports OpenNETCF
Imports OpenNETCF.Drawing
Imports OpenNETCF.Drawing.Imaging
Imports OpenNETCF.Windows.Forms


Partial Public Class Cilutil


    ''' <summary>
    ''' Opens one of four dialogs for the active ledger row, chosen by cWork: a payment form (수금창),
    ''' an adjustment form (입금창), 정리 or 전화비. It first rejects the row if the user lacks rights, if
    ''' amount columns are filled where that dialog forbids them, or if the customer has too many
    ''' open purchases. The collection form gets the remaining balance and the grid. The other forms
    ''' get oTio's running R-sums. All four then share the row and voucher fields, and on OK their
    ''' results are written back into the same row before totals are recomputed and the row is
    ''' locked.
    ''' </summary>
    Sub F입출금(ByVal cWork As String)
        Dim F As Object

        Dim xR As Integer
        ' The row index is captured once because GoNextRow later moves ActiveRow, and every
        ' write-back plus F단위컬럼레코드 must target this original row.
        xR = oTio.fpS.ActiveRow.Index

        Dim Nno As Integer '입금액_옵션
        Dim Djpoom As Integer
        Dim DCode As Integer
        Dim UBPrice As Decimal
        Nno = CInt(oTio.fpS.Cells(xR, oTio.f.pos("전화비", True, True)).Value)
        DCode = CInt(oTio.fpS.Cells(xR, oTio.f.pos("코드", True, True)).Value)
        Djpoom = CInt(oTio.fpS.Cells(xR, oTio.f.pos("제품", True, True)).Value)
        UBPrice = CDec(oTio.fpS.Cells(xR, oTio.f.pos("단가", True, True)).Value)

        Dim UBVat As Decimal
        UBVat = CDec(oTio.fpS.Cells(xR, oTio.f.pos("단위VAT", True, True)).Value)

        ' A permission failure skips to the next row, while every later rejection returns to an
        ' empty row with GoEmptyRow(-1).
        If ChkPass("입출금", 68, "") = False Then
            SIGN("입금권한이 없습니다.", 2, , True, False, True)
            oTio.GoNextRow(True, True)
            Exit Sub

        End If

        If Nno > 0 Then
            If ChkPass("할인금액", 26, "") = False Then
                SIGN("할인금액 설정 권한 없습니다!!!", 2, , True, False, True)
                oTio.GoEmptyRow(-1)
                Exit Sub

            End If

        End If
        If cWork = "입금창" And Djpoom > 0 Then
            SIGN("제품옵션에 단위작업이 가능합니다!!!", 5, , True, False, True)
            oTio.GoEmptyRow(-1)
            Exit Sub
        End If

        ' The check above already exits for a positive Djpoom, so this one fires only on a nonzero
        ' 단가 or 단위VAT whose Djpoom is not listed in x특수목적_할인품목코드.
        If cWork = "입금창" And (Djpoom > 0 Or UBPrice <> 0 Or UBVat <> 0) And Array.IndexOf(x특수목적_할인품목코드, Djpoom) = -1 Then
            SIGN("특수목적 입금창에서 금액입력이 가능합니다!!!", 5, , True, False, True)
            oTio.GoEmptyRow(-1)
            Exit Sub
        End If

        ' Product code 96 is the only exemption here: Djpoom 96 with 단가 1000 passes, and Djpoom 0
        ' with 단위VAT 100 is rejected.
        If cWork = "수금창" And (Djpoom > 0 Or UBPrice <> 0 Or UBVat <> 0) And Not Djpoom = 96 Then
            SIGN("수금 창에서 금액입력이 가능합니다!!!", 5, , True, False, True)
            oTio.GoEmptyRow(-1)
            Exit Sub
        End If

        ' A nonzero 단가 is accepted only when the row's 코드 column is 9.
        If cWork = "입금창" And UBPrice <> 0 And Not DCode = 9 Then
            SIGN("입금 창 단가입력은 전화비 9번 설정후 가능합니다!!!", 5, , True, False, True)
            oTio.GoEmptyRow(-1)
            Exit Sub
        End If


        ' The open-purchase count is checked only when ISACC rejects the current work kind; a
        ' count of 10 blocks the dialog, and 9 lets it open.
        If cWork = "입금창" And Not (ISACC(oTio.InWorkKind)) Then
            Dim Chk As Integer
            Chk = CInt(GuraeRead("구매", oTio.mCust, False, False))
            If Chk >= 10 Then
                MSGSTOP("외상대장 발송요망 고객거래처 " + oTio.mCustName + " 총 " + GURSTR(Chk), "알림")
                oTio.GoEmptyRow(-1)
                Exit Sub
            End If
        End If


        If cWork = "수금창" Then
            F = New InGum
            ' The dialog receives the unpaid remainder, so a 합계금액값 of 50,000 and an 입금액값 of 30,000
            ' give 20,000.
            F.dat = drVAL(oTio.lb합계금액값.Text, True) - drVAL(oTio.lb입금액값.Text, True)
            F.pos = oTio.f
            F.f = oTio.fpS

            ' The connection lives only for the print check and is closed before the modal dialog
            ' opens.
            Dim NeedPrint As Boolean = False
            Using Conn As New OleDbConnection(ConnStr) 'db접속(설정에 의해), 접속완료
                Conn.Open() 'db접속(설정에 의해), 접속완료
                NeedPrint = chk거래표인쇄(Conn, oTio.mDate, oTio.mCust, oTio.mJunNo, oTio.InWorkKind)
                Conn.Close()
            End Using
            F.PCL_InfoGet = F미니프린터_인쇄정보(NeedPrint, oTio)

        Else
            If cWork = "입금창" Then
                F = New InHalin
                F.pf_Form_Set = oTio
                F.vat = oTio.guraeVAT

            ElseIf cWork = "정리" Then
                F = New InBuga


            ElseIf cWork = "전화비" Then
                F = New InGSonig

            End If

            ' Only the non-collection dialogs receive the running sums; the collection form works
            ' from dat and the grid reference instead.
            F.RSUMEX = oTio.RSUMEX
            F.RSUMVAT = oTio.RSUMVAT

            F.RSUMIN = oTio.RSUMIN
            F.RSUMIBVAT = oTio.RSUMIBVAT

            F.RSUMJU = oTio.RSUMJU
            F.RSUMSJ = oTio.RSUMSJ
            F.RSUMJK = oTio.RSUMJK

            F.RSUMJKVAT = oTio.RSUMJKVAT

            F.RJI_EX = oTio.RJI_EX
            F.RJI_IN = oTio.RJI_IN
            F.RJI_PAN = oTio.RJI_PAN

            F.RBONJO = oTio.RBONJO
            F.RHAJO = oTio.RHAJO


            F.RJI_EX = oTio.RJI_EX
            F.RJI_IN = oTio.RJI_IN
            F.RJI_PAN = oTio.RJI_PAN
        End If

        ' These row and voucher fields are set for every dialog type, so each form must expose
        ' them; F is late-bound, so any missing member fails at run time.
        F.inPA = oTio.fpS.Cells(xR, oTio.f.pos("판매단위", True, True)).Value
        F.inEx = oTio.fpS.Cells(xR, oTio.f.pos("수입단위", True, True)).Value
        F.inIn = oTio.fpS.Cells(xR, oTio.f.pos("입금단위", True, True)).Value
        F.Nno = oTio.fpS.Cells(xR, oTio.f.pos("전화비", True, True)).Value
        F.적요 = oTio.fpS.Cells(xR, oTio.f.pos("적요", True, True)).Text
        F.마감잠금 = oTio.fpS.Cells(xR, oTio.f.pos("마감", True, True)).Value
        F.Date = oTio.mDate
        F.JunNo = oTio.mJunNo
        F.Serno = oTio.InWorkKind
        F.Work = oTio.InWork
        F.Cust = oTio.mCust
        F.CustName = oTio.mCustName
        F.Ji = oTio.mJi
        F.JiName = oTio.mJiName

        ' The future-print request always starts cleared, whatever the form held before.
        F.향후인쇄요청 = False

        F.ShowDialog()
        If F.DialogResult = DialogResult.OK Then


            If cWork = "입금창" Then
                ' Only the adjustment dialog passes its save, mini-printer and cancel-delete
                ' requests back to oTio.
                oTio.is전표저장요청 = F.전표저장요청
                oTio.is입금창_미니프린터인쇄요청 = F.is입금창_미니프린터인쇄요청
                oTio.승인취소_성공_전표삭제요청 = F.승인취소_성공_전표삭제요청

            End If


            oTio.mUpdate = True
            oTio.fpS.Cells(xR, oTio.f.pos("Date", True, True)).Text = F.수금날짜
            oTio.fpS.Cells(xR, oTio.f.pos("전표번호", True, True)).Text = F.전표번호

            ' Collection clears the four total and issue cells. Adjustment fills 합계 and 부가세 from
            ' the dialog, while 정리 and 전화비 clear them. All three non-collection kinds take 발행 from
            ' the dialog and show 발행금액 as a formatted zero.
            If cWork = "수금창" Then
                oTio.fpS.Cells(xR, oTio.f.pos("합계", True, True)).Text = ""
                oTio.fpS.Cells(xR, oTio.f.pos("부가세", True, True)).Text = ""
                oTio.fpS.Cells(xR, oTio.f.pos("발행", True, True)).Text = ""
                oTio.fpS.Cells(xR, oTio.f.pos("발행금액", True, True)).Text = ""
            Else
                If cWork = "입금창" Then
                    oTio.fpS.Cells(xR, oTio.f.pos("합계", True, True)).Text = TRA(F.합계금액, xxPICEA, , -1, -1)
                    oTio.fpS.Cells(xR, oTio.f.pos("부가세", True, True)).Text = TRA(F.합계부가세, xxPICPR, , -1, -1)

                Else
                    oTio.fpS.Cells(xR, oTio.f.pos("합계", True, True)).Text = ""
                    oTio.fpS.Cells(xR, oTio.f.pos("부가세", True, True)).Text = ""
                End If
                oTio.fpS.Cells(xR, oTio.f.pos("발행", True, True)).Text = F.발행
                oTio.fpS.Cells(xR, oTio.f.pos("발행금액", True, True)).Text = TRA(0, xxPICEA, , -1, -1)
            End If
            oTio.fpS.Cells(xR, oTio.f.pos("입금", True, True)).Text = TRG(F.입금, xxPICGUM)
            oTio.fpS.Cells(xR, oTio.f.pos("입금부가세", True, True)).Text = TRG(F.입금부가세, xxPICVAT)

            oTio.fpS.Cells(xR, oTio.f.pos("전자입출금", True, True)).Text = F.고객입금액VAT포함
            oTio.fpS.Cells(xR, oTio.f.pos("적요", True, True)).Text = F.적요

            ' This writes back the Nno read before the dialog opened, and 위치 is marked 전화비 only
            ' when that value is positive.
            oTio.fpS.Cells(xR, oTio.f.pos("전화비", True, True)).Text = CStr(Nno)
            oTio.fpS.Cells(xR, oTio.f.pos("위치", True, True)).Text = StrIF(Nno > 0, "전화비", "")
            oTio.fpS.Cells(xR, oTio.f.pos("Jun", True, True)).Text = CStr(oTio.mJunNo)
            oTio.fpS.Cells(xR, oTio.f.pos("SA", True, True)).Text = CStr(0)

            oTio.fpS.Cells(xR, oTio.f.pos("재고수불처리", True, True)).Text = CStr(F.재고처리)
            oTio.fpS.Cells(xR, oTio.f.pos("구매수불처리", True, True)).Text = CStr(F.재고구매처리)



            oTio.fpS.Cells(xR, oTio.f.pos("종류", True, True)).Text = CStr(oTio.mSa)
            oTio.fpS.Cells(xR, oTio.f.pos("카드사", True, True)).Text = CStr(F.카드사)
            oTio.fpS.Cells(xR, oTio.f.pos("카드번호", True, True)).Text = CStr(F.카드번호)
            oTio.fpS.Cells(xR, oTio.f.pos("승인번호", True, True)).Value = F.승인번호
            oTio.fpS.Cells(xR, oTio.f.pos("승인취소", True, True)).Text = ""
            oTio.fpS.Cells(xR, oTio.f.pos("카드전표", True, True)).Value = F.카드전표
            oTio.fpS.Cells(xR, oTio.f.pos("계좌번호", True, True)).Value = F.계좌번호
            oTio.fpS.Cells(xR, oTio.f.pos("현금영수증", True, True)).Value = F.현영

            oTio.fpS.Cells(xR, oTio.f.pos("T", True, True)).Value = 99

            ' Totals are recomputed only after every cell of the row is written; the row is then
            ' locked and the cursor advances.
            oTio.SCR_SUM전체재계산()
            oTio.SumDisp(False)

            oTio.Lock쉬트(xR, xR, -1)


            oTio.GoNextRow(False, False)

            If cWork = "수금창" Then
                ' A statement is printed only after a collection, and only when the dialog asked
                ' for one.
                If F.is거래명세표인쇄요청 Then TGPR인쇄(F.전자거래명세표, False)


            ElseIf cWork = "입금창" Then
                ' This uses the saved xR, because the active row has already moved on.
                F단위컬럼레코드(xR)

            End If
            F.Dispose()

        Else
            ' On cancel the form is disposed and the row is left unchanged, and the cursor
            ' advances as in the permission failure.
            F.Dispose()
            oTio.GoNextRow(True, True)
        End If

    End Sub

End Class
