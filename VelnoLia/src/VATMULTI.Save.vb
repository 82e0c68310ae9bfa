Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form
    ' 디자인러 항목 
    ''' <summary>
    ''' Holds the source row's N품번ID value and is used as the ID in the three lookups that fill
    ''' Str품번ID, Str품명ID and Str규격ID.
    ''' </summary>
    Dim RowB As Integer
    ''' <summary>
    ''' TOTV and TOTT are reset to zero at the start of every SaveToDbVAT call and are never changed
    ''' afterwards, so their columns always receive a formatted zero.
    ''' </summary>
    Dim TOTV As Decimal
    Dim TOTT As Decimal
    ''' <summary>
    ''' TOTA holds the row's supply amount and TOTC holds its VAT. They are written to NA금액 and NC금액
    ''' with the PSTR(1) suffix.
    ''' </summary>
    Dim TOTA As Decimal
    Dim TOTC As Decimal

    ''' <summary>
    ''' p resolves column names to column indexes in FpS, and pb does the same for FpsDB. Every cell
    ''' access in this class goes through one of them.
    ''' </summary>
    Dim p As fp유틸
    Dim pb As fp유틸

    ''' <summary>
    ''' Appends one invoice row to FpsDB built from row ROW of FpS. The connection is used only for
    ''' the three item lookups, and every path returns True. Each call adds a new row, so calling it
    ''' twice for the same source row creates a duplicate.
    ''' </summary>
    Private Function SaveToDbVAT(ByVal DB As OleDb.OleDbConnection, ByVal ROW As Integer) As Boolean

        Dim iROW As Integer = 0

        Dim N품번ID As Integer
        RowB = FpS.Cells(ROW, p.pos("N품번ID", True, True)).Value
        TOTV = 0
        TOTT = 0
        TOTA = util.drVAL(FpS.Cells(ROW, p.pos("F공급액_구매통화", True, True)).Text, True)
        TOTC = util.drVAL(FpS.Cells(ROW, p.pos("F부가세_구매통화", True, True)).Text, True)

        N품번ID = FpS.Cells(ROW, p.pos("N품번ID", True, True)).Value

        ' Grows FpsDB by one row and writes only into that new last row.
        FpsDB.RowCount += 1
        iROW = FpsDB.RowCount - 1


        FpsDB.Cells(iROW, pb.pos("선택", True, True)).Value = True

        ' The parsed N업체ID is the key passed to every sv공급자대체 lookup below, so the name,
        ' registration number, representative and business type all come from the same supplier.
        Dim 국세청번호 As Integer = util.drVAL(FpS.Cells(ROW, p.pos("N업체ID", True, True)).Text, True)
        FpsDB.Cells(iROW, pb.pos("b업체명", True, True)).Text = VatUtil.sv공급자대체("회사명", "", "", False, 국세청번호)
        Dim ss As String = VatUtil.sv공급자대체("등록번호립", "", "", False, 국세청번호)
        ' When the lookup returns an empty string, the 사업자번호 value from the configuration is used
        ' instead.
        If ss = "" Then ss = util.cfgRead("사업자번호", "", "").Trim
        FpsDB.Cells(iROW, pb.pos("b사업자번호", True, True)).Text = ss
        FpsDB.Cells(iROW, pb.pos("b대표자", True, True)).Text = VatUtil.sv공급자대체("대표자", "", "", False, 국세청번호)
        FpsDB.Cells(iROW, pb.pos("b업태", True, True)).Text = VatUtil.sv공급자대체("업태", "", "", False, 국세청번호)


        ' Keeps the source row index so that each invoice row can be traced back to its grid row.
        FpsDB.Cells(iROW, pb.pos("행번호", True, True)).Text = ROW
        FpsDB.Cells(iROW, pb.pos("b업체코드", True, True)).Text = FpS.Cells(ROW, p.pos("b업체코드", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b업체명3", True, True)).Text = FpS.Cells(ROW, p.pos("b업체코드", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b업체명2", True, True)).Text = FpS.Cells(ROW, p.pos("b업체명", True, True)).Text

        ' NV금액 is stored as a parsed number, while the other amount columns copy the cell text
        ' unchanged.
        FpsDB.Cells(iROW, pb.pos("NV금액", True, True)).Text = util.drVAL(FpS.Cells(ROW, p.pos("F공급액_구매통화", True, True)).Text, True)
        FpsDB.Cells(iROW, pb.pos("NT금액", True, True)).Text = FpS.Cells(ROW, p.pos("NU단가", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("NA금액", True, True)).Text = FpS.Cells(ROW, p.pos("F부가세_구매통화", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("NC금액", True, True)).Text = FpS.Cells(ROW, p.pos("F합계_구매통화", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("NV단가", True, True)).Text = FpS.Cells(ROW, p.pos("F단가_구매통화", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("N환율", True, True)).Text = FpS.Cells(ROW, p.pos("F환율_구매통화", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b과세구분", True, True)).Text = FpS.Cells(ROW, p.pos("b과세구분", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b구분", True, True)).Text = FpS.Cells(ROW, p.pos("b구분", True, True)).Text

        ' When ck작성일지정 is checked, every row gets the date from dt발행일. Otherwise, a trimmed 발행일
        ' text of exactly 21 characters contributes its tail from position 12, and any other
        ' length contributes its first 10 characters.
        If ck작성일지정.Checked = True Then
            FpsDB.Cells(iROW, pb.pos("년월일", True, True)).Text = util.DTOC4(dt발행일.Value, False)
        Else
            If FpS.Cells(ROW, p.pos("발행일", True, True)).Text.Trim.Length = 21 Then
                FpsDB.Cells(iROW, pb.pos("년월일", True, True)).Text = util.SUBS(FpS.Cells(ROW, p.pos("발행일", True, True)).Text, 12, 10000000)
            Else
                FpsDB.Cells(iROW, pb.pos("년월일", True, True)).Text = util.drLEFT(FpS.Cells(ROW, p.pos("발행일", True, True)).Text, 10)
            End If
        End If


        FpsDB.Cells(iROW, pb.pos("b비고", True, True)).Text = FpS.Cells(ROW, p.pos("b비고", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b품명", True, True)).Text = FpS.Cells(ROW, p.pos("b품명", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b규격", True, True)).Text = FpS.Cells(ROW, p.pos("b규격", True, True)).Text          '20060910 임시
        FpsDB.Cells(iROW, pb.pos("b사원", True, True)).Text = FpS.Cells(ROW, p.pos("b사원", True, True)).Text

        FpsDB.Cells(iROW, pb.pos("Str품번ID", True, True)).Text = DBUtil.GuraeReadFast(DB, "SELECT 품번 FROM M품번 WHERE ID=", RowB, False, False)
        FpsDB.Cells(iROW, pb.pos("Str품명ID", True, True)).Text = DBUtil.GuraeReadFast(DB, "SELECT 품명 FROM M품명 WHERE ID=", RowB, False, False)
        FpsDB.Cells(iROW, pb.pos("Str규격ID", True, True)).Text = DBUtil.GuraeReadFast(DB, "SELECT 규격 FROM M규격 WHERE ID=", RowB, False, False)

        ' b사입코드 is split on dots. The fields at indexes 0, 1, 3, 4 and 5 are used, and index 2 is
        ' skipped.
        Dim s As String = FpS.Cells(ROW, p.pos("b사입코드", True, True)).Text
        Dim ss2() As String = Split(s, ".")

        ' Pads the array to six elements so indexes 0 to 5 always exist. For example, "A.B" gives
        ' {"A","B",Nothing,Nothing,Nothing,Nothing}, and any parts beyond the sixth are dropped.
        ReDim Preserve ss2(5)

        FpsDB.Cells(iROW, pb.pos("b주거래처코드", True, True)).Text = ss2(0)
        FpsDB.Cells(iROW, pb.pos("b사입처코드", True, True)).Text = ss2(1)
        FpsDB.Cells(iROW, pb.pos("b사입처명", True, True)).Text = ss2(3)
        FpsDB.Cells(iROW, pb.pos("b매입처코드", True, True)).Text = ss2(4)
        FpsDB.Cells(iROW, pb.pos("b매입처명", True, True)).Text = ss2(5)


        FpsDB.Cells(iROW, pb.pos("전표구분", True, True)).Text = ""

        FpsDB.Cells(iROW, pb.pos("n주거래처ID", True, True)).Text = N품번ID
        FpsDB.Cells(iROW, pb.pos("n사입처ID", True, True)).Text = FpS.Cells(ROW, p.pos("N업체ID", True, True)).Value
        FpsDB.Cells(iROW, pb.pos("b매입처명3", True, True)).Text = FpS.Cells(ROW, p.pos("b매입처코드", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b사입처명3", True, True)).Text = FpS.Cells(ROW, p.pos("b사입처코드", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b주거래처명3", True, True)).Text = FpS.Cells(ROW, p.pos("b주거래처코드", True, True)).Text


        ' This must stay after the b품명 copy above, because it appends that value to the employee.
        ' For example, employee "Kim" and item "Pen" give "Kim.Pen".
        If ck사원별집계.Checked = True Then
            FpsDB.Cells(iROW, pb.pos("b사원", True, True)).Text = FpS.Cells(ROW, p.pos("b사원", True, True)).Text & "." & FpsDB.Cells(iROW, pb.pos("b품명", True, True)).Text
        End If


        ' Repeats the same date rule for the n년월일 column with the PSTR(1) suffix.
        If ck작성일지정.Checked = True Then
            FpsDB.Cells(iROW, pb.pos("n년월일" & util.PSTR(1), True, True)).Text = util.DTOC4(dt발행일.Value, False)
        Else
            If FpS.Cells(ROW, p.pos("발행일", True, True)).Text.Trim.Length = 21 Then
                FpsDB.Cells(iROW, pb.pos("n년월일" & util.PSTR(1), True, True)).Text = util.SUBS(FpS.Cells(ROW, p.pos("발행일", True, True)).Text, 12, 10000000)
            Else
                FpsDB.Cells(iROW, pb.pos("n년월일" & util.PSTR(1), True, True)).Text = util.drLEFT(FpS.Cells(ROW, p.pos("발행일", True, True)).Text, 10)
            End If
        End If
        FpsDB.Cells(iROW, pb.pos("NX구분" & util.PSTR(1), True, True)).Text = FpS.Cells(ROW, p.pos("b구분", True, True)).Text
        FpsDB.Cells(iROW, pb.pos("b파일명" & util.PSTR(1), True, True)).Text = ""
        ' Amounts are formatted by util.TRG, with xxPICEA for the two zeroed totals and xxPICGUM
        ' for the supply and VAT totals.
        FpsDB.Cells(iROW, pb.pos("NV단가" & util.PSTR(1), True, True)).Text = util.TRG(TOTV, xxPICEA)
        FpsDB.Cells(iROW, pb.pos("NT금액" & util.PSTR(1), True, True)).Text = util.TRG(TOTT, xxPICEA)

        FpsDB.Cells(iROW, pb.pos("NA금액" & util.PSTR(1), True, True)).Text = util.TRG(TOTA, xxPICGUM)
        FpsDB.Cells(iROW, pb.pos("NC금액" & util.PSTR(1), True, True)).Text = util.TRG(TOTC, xxPICGUM)

        Return True
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Timer1.Enabled = True

    End Sub


    Private Sub VATMULTI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            ' Escape marks the key as handled before closing the form.
            Case Keys.Escape
                e.Handled = True
                Me.Close()

        End Select
    End Sub


    ''' <summary>
    ''' A change to either filter check turns the search button red with white text.
    ''' </summary>
    Private Sub ck특정거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck특정거래처.CheckedChanged, ck특정사원.CheckedChanged
        Me.bt검색.BackColor = Color.Red
        Me.bt검색.ForeColor = Color.White

    End Sub

    Private Sub ck금액직접수정_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck금액직접수정.CheckedChanged
        ' Checking ck금액직접수정 unlocks the supply and VAT columns for typing, and unchecking it locks
        ' them again.
        FpS.Columns(p.pos("F공급액_구매통화", True, True)).Locked = Not ck금액직접수정.Checked
        FpS.Columns(p.pos("F부가세_구매통화", True, True)).Locked = Not ck금액직접수정.Checked
    End Sub

    ''' <summary>
    ''' Column last entered, set by EnterCell and read by EditModeOn to decide whether to style the
    ''' editor.
    ''' </summary>
    Dim Ccol As Integer
    Private Sub Fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        Ccol = e.Column
        ' Starts editing as soon as a cell is entered, so no extra keypress is needed.
        Fp.EditMode = True
    End Sub
    Private Sub Fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn

        ' Checkbox cells leave early because the assignment below expects a GeneralEditor.
        If Fp.EditingControl.ToString = "FarPoint.Win.FpCheckBox" Then
            Exit Sub
        End If
        Dim Ed As FarPoint.Win.Spread.CellType.GeneralEditor
        Select Case Ccol
            ' For the editable amount and text columns, the editor turns green-yellow and the
            ' caret is placed at the end of the existing text.
            Case p.pos("F공급액_구매통화", True, True), p.pos("F부가세_구매통화", True, True), p.pos("F단가_구매통화", True, True), p.pos("F환율_구매통화", True, True), p.pos("b과세구분", True, True), p.pos("b비고", True, True), p.pos("b품명", True, True)
                Ed = Fp.EditingControl
                Ed.BackColor = Color.GreenYellow
                Ed.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.End
        End Select
        ' Resetting to 0 means a later EditModeOn with no new EnterCell is treated as column 0.
        Ccol = 0 ''20060606 고침

    End Sub
    ''' <summary>
    ''' Runs after any edit in the active row, whichever column was edited. The VAT and b구분 values
    ''' are reformatted with xxPICGUM, and the total is recomputed as supply plus VAT, so supply
    ''' 10000 and VAT 1000 give 11000.
    ''' </summary>
    Private Sub Fp_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOff

        Dim R As Integer = FpS.ActiveRowIndex
        Dim C As Integer = FpS.ActiveColumnIndex
        FpS.Cells(R, p.pos("F부가세_구매통화", True, True)).Text = util.TRA(util.drVAL(FpS.Cells(R, p.pos("F부가세_구매통화", True, True)).Text, True), xxPICGUM, , -1, -1)
        FpS.Cells(R, p.pos("b구분", True, True)).Text = util.TRA(util.drVAL(FpS.Cells(R, p.pos("b구분", True, True)).Text, True), xxPICGUM, , -1, -1)
        FpS.Cells(R, p.pos("F합계_구매통화", True, True)).Text = util.TRA(util.drVAL(FpS.Cells(R, p.pos("F공급액_구매통화", True, True)).Text, True) + util.drVAL(FpS.Cells(R, p.pos("F부가세_구매통화", True, True)).Text, True), xxPICGUM, , -1, -1)

    End Sub

    ''' <summary>
    ''' Flags the row while typing. Edits to supply, unit price, rate, tax type or note set b구분 to
    ''' "1", while edits to VAT or item name set it to "0". EditModeOff then reformats that flag as
    ''' a number.
    ''' </summary>
    Private Sub Fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange

        Dim R As Integer = FpS.ActiveRowIndex
        Dim C As Integer = FpS.ActiveColumnIndex
        Select Case C
            Case p.pos("F공급액_구매통화", True, True), p.pos("F단가_구매통화", True, True), p.pos("F환율_구매통화", True, True), p.pos("b과세구분", True, True), p.pos("b비고", True, True)
                FpS.Cells(R, p.pos("b구분", True, True)).Text = "1"
            Case p.pos("F부가세_구매통화", True, True), p.pos("b품명", True, True)
                FpS.Cells(R, p.pos("b구분", True, True)).Text = "0"
        End Select
    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        MainUt.PARTSEL(False)
    End Sub

    Private Sub bt공급자등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt공급자등록.Click
        ' The supplier registration dialog is modal, so this form waits until it closes.
        Dim f20050902 As New frm복수공급자등록선택
        f20050902.ShowDialog()
        f20050902.Dispose()
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim Dr As New QNAhelp
        ' The help viewer opens modeless at the address built by url_Help, so the form stays
        ' usable.
        Dr.url = UtilWebService.url_Help(1251)
        Dr.Show()
    End Sub
End Class
