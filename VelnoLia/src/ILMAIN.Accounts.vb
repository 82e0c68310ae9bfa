Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

#Region "MENU-적요수정"
    ''' <summary>
    ''' Each rejection below calls F다음줄이동(True, True) and restores the arrow cursor before returning,
    ''' so no cell of the row has been changed at that point.
    ''' </summary>
    Private Sub wpt()
        Dim EditTyp As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' F줄번호 turns the grid's active row index into the record index r, and L1(r) and L2(r) then
        ' give that record's two sheet rows.
        Dim r As Integer = F줄번호(fpS.ActiveRow.Index)

        Dim TO_CODE, FR_SEQ, vTYP As Integer
        Dim FR_PRC As Decimal

        ' All values are read before any cell changes, so the checks that follow see the record as
        ' it was before the dialog.
        vTYP = fpS.Cells(L1(r), f.pos(Col1.일련번호, True, True)).Value
        FR_SEQ = fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value
        TO_CODE = fpS.Cells(L1(r), f.pos(Col1.예금, True, True)).Value
        FR_PRC = fpS.Cells(L1(r), f.pos(Col1.금액, True, True)).Value
        EditTyp = fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text

        ' When 적요 holds "직접수정", it is cleared and 일련번호 is reset to 0; the method then returns
        ' after F행계산 without opening G_EDIT and without calling F다음칸이동.
        If EditTyp = "직접수정" Then
            wly = True

            fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text = ""
            fpS.Cells(L1(r), f.pos(Col1.일련번호, True, True)).Text = CStr(0)

            F행계산(r, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        ' F현재줄표시(True) runs before the dialog opens; ctm기타취소 calls F현재줄표시(False).
        Call F현재줄표시(True)
        bt종료.Focus()

        Dim Rt() As String

        ' Rt(0) is the chosen code and Rt(1) is the text for 현금; a code below 1 is treated as a
        ' cancelled choice.
        Rt = MAINUT3.G_EDIT(TO_CODE, EditTyp, False, wly, False, False)

        wly = True

        ' Rt(0) is a String, and assigning it to the Integer TO_CODE converts it under VB rules,
        ' so "12" becomes 12.
        TO_CODE = Rt(0)

        If TO_CODE < 1 Then
            F다음줄이동(True, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        ' For vTYP 20 or 26, the new code must be found in OUTARR; an ASCAN result below 1 rejects
        ' it.
        If vTYP = 20 Or vTYP = 26 Then
            If ASCAN(OUTARR, TO_CODE) < 1 Then
                MSGSTOP("외상매출현금성거래 불가", "잘못입력")
                F다음줄이동(True, True)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
        End If

        Dim fjms As Integer = 0
        Dim tjms As Integer = 0

        ' UOMJMS is read only for positive codes, and otherwise stays 0, so a missing FR_SEQ can
        ' never satisfy the 10-and-10 rule below.
        If FR_SEQ > 0 Then
            fjms = DBUtil.GuraeRead("UOMJMS", FR_SEQ, False, False)
        End If

        If TO_CODE > 0 Then
            tjms = DBUtil.GuraeRead("UOMJMS", TO_CODE, False, False)
        End If

        ' vTYP 11 or 12 is rejected when both sides read UOMJMS 10.
        If (vTYP = 11 Or vTYP = 12) And (fjms = 10 And tjms = 10) Then
            MSGSTOP("현금과 예금사이의 거래입니다." + DBUtil.GuraeRead("UOMJMS", TO_CODE, False, False) + (vbLf & "수입/지출항목을 선택...") + GURSTR(tjms), "오입력")
            F다음줄이동(True, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        ' For example, with vTYP 12 and tjms 15, 구좌2 gets 15 and 수입금액 is locked; with tjms 3, 구좌2
        ' gets 16 and 수입금액 is unlocked.
        If (vTYP = 12 Or vTYP = 6 Or vTYP = 29) Then
            If tjms >= 10 Then
                fpS.Cells(L1(r), f.pos(Col1.구좌2, True, True)).Value = tjms
                fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Locked = True
            Else
                fpS.Cells(L1(r), f.pos(Col1.구좌2, True, True)).Value = 16
                fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Locked = False
            End If

        ElseIf (vTYP = 11 Or vTYP = 5 Or vTYP = 30) Then
            If tjms >= 10 Then
                fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value = tjms
                fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Locked = True
            Else
                fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value = 16
                fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Locked = False
            End If
        End If
        ' This runs after both branches, so with isACC(vTYP) true and svFACC other than 2, both
        ' amount cells end up locked whatever the branches set.
        If isACC(vTYP) AndAlso svFACC <> 2 Then
            fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Locked = True
            fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Locked = True
        End If
        ' These cells are written only after every check has passed, and "수정" in 구좌수정 marks the
        ' record as changed.
        fpS.Cells(L1(r), f.pos(Col1.현금, True, True)).Text = Rt(1)
        fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text = Rt(0)
        fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = "수정"

        m변경됨 = True
        F행계산(r, True)
        F행잠금(r)


        ' Only for 특수업종 53 with 금액 at 0. CUSTJAN_DATE gets mDate and mJunNo - 1 and returns the
        ' amount that fills 금액; the same amount, formatted by TRG with xxPICGUM, fills 지출가격. A
        ' non-zero 금액 is left as it is.
        If F특수업종(53) And FR_PRC = 0 Then
            Dim conn As New OleDb.OleDbConnection(ConnStr)

            Dim Jamt As Decimal = 0
            Dim mryu As Decimal = 0

            conn.Open()
            FR_PRC = CUSTJAN_DATE(conn, mDate, mJunNo - 1, TO_CODE, Jamt, mryu, False)

            conn.Close()

            fpS.Cells(L1(r), f.pos(Col1.금액, True, True)).Value = FR_PRC
            fpS.Cells(L2(r), f2.pos(Col2.지출가격, True, True)).Text = TRG(FR_PRC, xxPICGUM, False)

        End If

        ' F다음칸이동 runs last on every path that reaches the end.
        F다음칸이동()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "MENU-적요수정"
    ''' <summary>
    ''' Follows the same steps as wpt but uses S_EDIT, starting from the code in 현금, and makes no
    ''' combination checks and no amount locking.
    ''' </summary>
    Private Sub wpu()
        Dim EditTyp As String

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim r As Integer = F줄번호(fpS.ActiveRow.Index)
        Dim TrnTo As Integer = fpS.Cells(L1(r), f.pos(Col1.현금, True, True)).Value

        EditTyp = fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text


        ' Unlike wpt, this "직접수정" path also calls F다음칸이동 before returning.
        If EditTyp = "직접수정" Then

            fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text = ""
            fpS.Cells(L1(r), f.pos(Col1.일련번호, True, True)).Text = CStr(0)

            F행계산(r, True)
            F다음칸이동()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If


        Dim Rt() As String

        ' A returned code below 1 cancels through F다음줄이동(True, True), and the row is left untouched.
        Rt = MAINUT3.S_EDIT(TrnTo, EditTyp, False, False)
        TrnTo = Rt(0)
        If TrnTo < 1 Then
            F다음줄이동(True, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        fpS.Cells(L1(r), f.pos(Col1.현금, True, True)).Text = Rt(1)
        fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text = Rt(0)
        fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = "수정"

        m변경됨 = True

        F행계산(r, True)
        F다음칸이동()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "MENU-SubMain"
    ''' <summary>
    ''' Does nothing when 적요 is locked; otherwise frmBIGO opens modally, and only an OK result
    ''' writes to the row.
    ''' </summary>
    Private Sub F적요입력()
        Dim dlg As frmBIGO

        Dim r As Integer = F줄번호(fpS.ActiveRow.Index)

        If fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Locked = True Then
            Exit Sub
        End If

        dlg = New frmBIGO
        dlg.MinimizeBox = False

        dlg.ShowDialog()

        ' Once this block finishes, 적요 holds dlg.cReturn and 구좌수정 holds "수정".
        If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
            m변경됨 = True
            fpS.Cells(L1(r), f.pos(Col1.적요, True, True)).Text = dlg.cReturn
            fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = dlg.cReturn
            fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = "수정"
        End If

        ' cReturn is read before Dispose, which happens whether or not OK was pressed.
        dlg.Dispose()

        ' F다음칸이동 runs even when the dialog was cancelled.
        F다음칸이동()
    End Sub
#End Region

#Region "MENU-계정 From수정"
    ''' <summary>
    ''' Rebuilds the from side: tjms starts as 예금's value, fjms as 금액's value, and the code text
    ''' comes from 수입금액; AccName then returns the display texts for the record.
    ''' </summary>
    Private Sub F수입금액처리()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim DynArr() As String

        Dim r As Integer = F줄번호(fpS.ActiveRow.Index)

        Dim vTYP As Integer

        Dim SEQNO, SAUP, tjms As Integer
        Dim PRNO As Decimal
        Dim FACODE, TACODE As String

        vTYP = fpS.Cells(L1(r), f.pos(Col1.일련번호, True, True)).Value

        SAUP = fpS.Cells(L1(r), f.pos(Col1.현금, True, True)).Value
        SEQNO = fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value

        tjms = fpS.Cells(L1(r), f.pos(Col1.예금, True, True)).Value
        Dim fjms As Integer = fpS.Cells(L1(r), f.pos(Col1.금액, True, True)).Value

        PRNO = util.drVAL(fpS.Cells(L2(r), f2.pos(Col2.수입가격, True, True)).Text, True)

        FACODE = fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Text
        TACODE = fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Text

        wma = True

        ' "직접수정" in 수입금액 clears 수입가격, sets 예금 to 0 and returns after F행계산, without calling F다음칸이동.
        If FACODE = "직접수정" Then
            fpS.Cells(L2(r), f2.pos(Col2.수입가격, True, True)).Text = ""
            fpS.Cells(L1(r), f.pos(Col1.예금, True, True)).Text = CStr(0)
            F행계산(r, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If


        ' When cfgFACCODE is 1 or 2, a non-blank code must give a non-zero drVAL value, so "0" or
        ' "00" stops here with a message, while a blank code passes.
        If FACODE.Trim <> "" AndAlso (cfgFACCODE = 1 Or cfgFACCODE = 2) Then
            If util.drVAL(FACODE, True) = 0 Then
                util.SIGN("현금항목코드" + "의 값은 0(공란)일수 없습니다", 2, "입력오류", True, False, True)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
        End If


        ' vTYP 7 or 8 chooses through BISEL, and 11, 12, 29 or 6 through GURSEL; any other vTYP
        ' keeps the tjms read from 예금.
        If vTYP = 7 Or vTYP = 8 Then
            tjms = BISEL(tjms, FACODE)

        ElseIf vTYP = 11 Or vTYP = 12 Or vTYP = 29 Or vTYP = 6 Then
            tjms = GURSEL(tjms, FACODE)
        End If

        ' These checks do not return: after the message tjms becomes 0, and the row is still
        ' written with that 0.
        If vTYP = 6 And tjms = 10 Then
            tjms = 0
            util.SIGN("계정코드 50은 코드191번의 경비로 수정할수 없습니다", 2, "입력오류", True, False, True)
        End If

        If (vTYP = 11 Or vTYP = 12) And (tjms = 10 And fjms = 10) Then
            tjms = 0
            util.SIGN("계정코드 50은 코드191번의 경비로 수정할수 없습니다", 2, "입력오류", True, False, True)
        End If


        DynArr = AccName(vTYP, SAUP, SEQNO, tjms, fjms, PRNO)

        ' For vTYP 7 or 8, 수입가격 shows BISTR(tjms, 5, 0, "") in place of DynArr(0).
        fpS.Cells(L2(r), f2.pos(Col2.수입가격, True, True)).Text = StrIF(vTYP = 7 Or vTYP = 8, BISTR(tjms, 5, 0, ""), DynArr(0))
        fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Text = DynArr(1)

        ' The chosen tjms goes to 구좌1, and 구좌2 gets fjms, except that vTYP 7 gets 0.
        fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value = tjms

        If vTYP = 7 Then
            fpS.Cells(L1(r), f.pos(Col1.구좌2, True, True)).Value = 0
        Else
            fpS.Cells(L1(r), f.pos(Col1.구좌2, True, True)).Value = fjms
        End If
        fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = "수정"

        m변경됨 = True
        F행계산(r, True)

        F다음칸이동()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "MENU-계정 To수정"
    ''' <summary>
    ''' Rebuilds the to side in the same way as F수입금액처리, but edits fjms from the 지출금액 text and writes
    ''' the results to 지출금액, 지출가격, 예금 and 금액.
    ''' </summary>
    Private Sub F지출금액처리()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim DynArr() As String


        Dim r As Integer = F줄번호(fpS.ActiveRow.Index)
        Dim FACODE_STR, TACODE_STR As String
        Dim vTYP As Integer
        Dim SEQNO, SAUP, tjms As Integer
        Dim PRNO As Decimal

        vTYP = fpS.Cells(L1(r), f.pos(Col1.일련번호, True, True)).Value

        SAUP = fpS.Cells(L1(r), f.pos(Col1.현금, True, True)).Value
        SEQNO = fpS.Cells(L1(r), f.pos(Col1.구좌1, True, True)).Value

        tjms = fpS.Cells(L1(r), f.pos(Col1.예금, True, True)).Value
        Dim fjms As Integer = fpS.Cells(L1(r), f.pos(Col1.금액, True, True)).Value

        PRNO = util.drVAL(fpS.Cells(L2(r), f2.pos(Col2.수입가격, True, True)).Text, True)

        FACODE_STR = fpS.Cells(L2(r), f2.pos(Col2.수입금액, True, True)).Text
        TACODE_STR = fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Text

        wma = True
        ' "직접수정" in 지출금액 clears 지출가격, sets 구좌2 to 0 and returns after F행계산, without calling F다음칸이동.
        If TACODE_STR = "직접수정" Then
            fpS.Cells(L2(r), f2.pos(Col2.지출가격, True, True)).Text = ""
            fpS.Cells(L1(r), f.pos(Col1.구좌2, True, True)).Value = 0
            F행계산(r, True)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        If TACODE_STR.Trim <> "" AndAlso (cfgFACCODE = 1 Or cfgFACCODE = 2) Then
            If util.drVAL(TACODE_STR, True) = 0 Then
                util.SIGN("현금항목코드" + "의 값은 0(공란)일수 없습니다", 2, "입력오류", True, False, True)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
        End If

        ' Both branches call GURSEL the same way; any other vTYP keeps the fjms read from 금액.
        If vTYP = 5 Or vTYP = 8 Or vTYP = 30 Then
            fjms = GURSEL(fjms, TACODE_STR)
        ElseIf vTYP = 11 Or vTYP = 12 Then
            fjms = GURSEL(fjms, TACODE_STR)
        End If

        ' As in F수입금액처리, a rejection sets fjms to 0 after the message, and the row is still updated.
        If (vTYP = 5 Or vTYP = 8) And fjms = 10 Then
            fjms = 0
            util.SIGN("계정코드 50은 코드191번의 경비로 수정할수 없습니다", 2, "입력오류", True, False, True)
        End If

        If (vTYP = 11 Or vTYP = 12) And (tjms = 10 And fjms = 10) Then
            fjms = 0
            util.SIGN("계정코드 50은 코드191번의 경비로 수정할수 없습니다", 2, "입력오류", True, False, True)
        End If

        DynArr = AccName(vTYP, SAUP, SEQNO, tjms, fjms, PRNO)
        fpS.Cells(L2(r), f2.pos(Col2.지출금액, True, True)).Text = DynArr(0)
        fpS.Cells(L2(r), f2.pos(Col2.지출가격, True, True)).Text = DynArr(1)
        fpS.Cells(L1(r), f.pos(Col1.예금, True, True)).Value = tjms
        fpS.Cells(L1(r), f.pos(Col1.금액, True, True)).Value = fjms
        fpS.Cells(L1(r), f.pos(Col1.구좌수정, True, True)).Text = "수정"
        m변경됨 = True
        F행계산(r, True)

        F다음칸이동()
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

    Private Sub ctm기타취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm기타취소.Click
        ' Calls F현재줄표시 with False, the counterpart of the F현재줄표시(True) call that wpt makes before
        ' G_EDIT.
        Call F현재줄표시(False)
    End Sub

#Region "MENU-저장"
    Private Sub bt저장_Click(sender As System.Object, e As System.EventArgs) Handles bt저장.Click
        ' The period check runs only after an edit: with m변경됨 False, saving goes straight on; with
        ' m변경됨 True and F일자확인 False, the save stops before wpl runs or a connection opens.
        If m변경됨 AndAlso F일자확인(CTOD(mDate)) = False Then
            SIGN("이전결산후 입력하였거나 수정한 자료는" + vbCrLf + "이전결산을 취소한후 저장바랍니다", 2, "저장취소", True, False, True)
            Exit Sub

        End If


        ' wpl runs before the connection opens.
        Call wpl()


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim conn As New OleDb.OleDbConnection(ConnStr)

        conn.Open()

        ' F전표읽기 and then F전표입력사용 run only when F저장 succeeds, and both use this one open connection; the
        ' connection is closed and F입력줄이동(False) is called whatever F저장 returns.
        If F저장(conn) Then
            F전표읽기(conn, "")
            F전표입력사용(conn, True)
        End If

        conn.Close()
        Call F입력줄이동(False)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

End Class
