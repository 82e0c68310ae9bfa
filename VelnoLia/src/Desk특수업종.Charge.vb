Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class Desk특수업종
	Inherits System.Windows.Forms.Form

	'---------------------------------------------------------------
	'[20140605] --- drVAL함수가 INTEGER변환으로 인한 수정
    Private Sub bt전자충전_Click(ByVal sender As Object, ByVal args As System.EventArgs) Handles bt전자충전.Click
        ' ActiveRowIndex is read first, but it is only used once the empty-sheet check below has
        ' passed.
        Dim iR = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        Dim 거래처, 비고 As String, 코드 As Integer
        거래처 = FpS.Cells(iR, jrw.pos("거래처", True, True)).Text
        코드 = FpS.Cells(iR, jrw.pos("거래처_코드", True, True)).Text
        비고 = FpS.Cells(iR, jrw.pos("비고", True, True)).Text

        Dim dlg = New eTAX_Charge
        dlg.Text = "충전창  [ " & 거래처 & " ]" '>>> [20140409]mod

        '[20140605] --- 서버함수 drVAL
        dlg.tb기존.Text = TRA(drVAL(FpS.Cells(iR, jrw.pos("기존", True, True)).Text, True), "0", "원", -1, -1).Trim
        dlg.tb합계.Text = dlg.tb기존.Text
        dlg.tb비고.Text = 비고

        ' With no service customer code, the ledger record would carry client number 0, so the box
        ' is unticked and disabled and the ledger branch below is skipped.
        If Me.p거래처코드 = 0 Then '>>> 서비스거래처로 등록되지 않은 경우
            dlg.ck서비스기록.Text = "필요시 서비스거래처 등록바랍니다"
            dlg.ck서비스기록.Checked = False '>>> [20140409]
            dlg.ck서비스기록.Enabled = False
        End If

        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The grid row is changed before any database work, so it keeps the new total even
            ' when logging later fails.
            FpS.Cells(iR, jrw.pos("기존", True, True)).Value = drVAL(dlg.tb합계.Text, True)
            FpS.Cells(iR, jrw.pos("선택", True, True)).Text = "1"
            jro = True
            Call jsr(True)

            '-------------------------------------------------
            '거래내역 남기는 루틴
            '-------------------------------------------------
            If dlg.ck서비스기록.Checked Then
                ' Only ExecuteNonQuery sits inside the Try. An exception from Open or F신규번호 leaves
                ' this handler with the connection still open.
                Dim newConn As New OleDbConnection(ConnStr)
                Dim cmd As OleDbCommand
                Dim ts As New TIOSHEET

                newConn.Open()
                ' The new record number and fields_date are both derived from the same x서버시계
                ' value, so they refer to the same server date.
                Dim 번호 = ts.F신규번호(newConn, DTOC(x서버시계, False, 0), "", "", True)
                ts.Dispose()

                cmd = newConn.CreateCommand
                ' OLE DB binds parameters by position, not by name, so the order of these Add
                ' calls must match the placeholder order in the command text.
                cmd.Parameters.Add("@fields_company_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_date", OleDbType.VarChar, 8)
                cmd.Parameters.Add("@fields_user_no", OleDbType.Integer)    '------------입면체크 
                cmd.Parameters.Add("@fields_client_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_vip_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_memo1", OleDbType.VarChar, 255)
                '----------------------------------------------------------
                cmd.Parameters.Add("@fields_cash", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_charge", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_VAT", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_balance", OleDbType.Decimal)
                '----------------------------------------------------------
                cmd.Parameters.Add("@fields_sale_type", OleDbType.Integer)
                cmd.Parameters.Add("@fields_detail_type", OleDbType.Integer)
                cmd.Parameters.Add("@fields_amount", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_memo2", OleDbType.VarChar, 255)
                cmd.Parameters.Add("@fields_order_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_number", OleDbType.Integer)

                cmd.Parameters("@fields_number").Value = 번호
                cmd.Parameters("@fields_company_no").Value = 0
                cmd.Parameters("@fields_date").Value = DTOC(x서버시계, False, 0)
                cmd.Parameters("@fields_user_no").Value = 205   '----- 개발자
                cmd.Parameters("@fields_client_no").Value = Me.p거래처코드   '---- 거래처 NO.
                cmd.Parameters("@fields_vip_no").Value = 32 '----- 웹 충전
                ' With boxes holding A, B, C and D, memo1 becomes "A->B->C->D". The parameter caps
                ' it at 255 characters.
                cmd.Parameters("@fields_memo1").Value = _
                                dlg.tb기존.Text _
                                & "->" & dlg.tb충전.Text _
                                & "->" & dlg.tb합계.Text _
                                & "->" & dlg.tb비고.Text
                cmd.Parameters("@fields_cash").Value = 0
                cmd.Parameters("@fields_charge").Value = 1
                cmd.Parameters("@fields_VAT").Value = 0
                cmd.Parameters("@fields_balance").Value = 0
                cmd.Parameters("@fields_sale_type").Value = cfg영업고정코드
                cmd.Parameters("@fields_detail_type").Value = 0
                cmd.Parameters("@fields_amount").Value = 0
                cmd.Parameters("@fields_memo2").Value = TimeStamp()
                cmd.Parameters("@fields_order_no").Value = 0

                ' The target table is chosen per year from the server clock, so a top-up lands in
                ' the table for the server's current year.
                cmd.CommandText = "Update TBL_SHEET_" & cYY(x서버시계.Year)  '--- 20170228
                cmd.CommandText += " Set" & REPL("A", 15) & "Where fields_number = @fields_number"

                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' The "-001" suffix marks the tax-invoice handler (the SMS one uses "-002").
                    ' The error is only shown, and the connection is still closed below.
                    MsgBox(ex.Message & "-001")
                End Try
                newConn.Close()
            End If

            ' This is set on every OK, whether or not a ledger record was written.
            x서비스_거래처REFRESH = True
        End If
    End Sub

#Region "TAXHOMETAX"
    ''' <summary>
    ''' Follows the same flow as the tax-invoice top-up. Before showing the dialog, it swaps in its
    ''' own a전자충전 table, relabels three buttons and disables three others.
    ''' </summary>
    Private Sub btSMS충전_Click(ByVal sender As Object, ByVal args As System.EventArgs) Handles btSMS충전.Click
        Dim iR = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        Dim 거래처, 비고 As String, 코드 As Integer
        거래처 = FpS.Cells(iR, jrw.pos("거래처", True, True)).Text
        코드 = FpS.Cells(iR, jrw.pos("거래처_코드", True, True)).Text
        비고 = FpS.Cells(iR, jrw.pos("비고", True, True)).Text

        Dim dlg = New eTAX_Charge
        With dlg
            ' Assigning a new array replaces whatever table the dialog held, and it must happen
            ' before ShowDialog to take effect.
            .a전자충전 = New Object(,) { _
                        {1000, 1152, 0, ""}, _
                        {2110, 1153, 0, ""}, _
                        {5340, 1154, 0, ""}, _
                        {0, 1187, 0, ""}, _
                        {0, 1188, 0, ""}, _
                        {0, 1189, 0, ""} _
            }
        End With

        '[20140605] --- 서버함수 drVAL
        dlg.Text = "충전창  [ " & 거래처 & " ]" '>>> [20140409]mod
        dlg.tb기존.Text = TRA(drVAL(FpS.Cells(iR, jrw.pos("기존", True, True)).Text, True), "0", "원", -1, -1).Trim
        dlg.tb합계.Text = dlg.tb기존.Text
        dlg.tb비고.Text = 비고

        ' Only the button captions change here. What each button adds is governed by the dialog
        ' and its table.
        dlg.bt150.Text = "SMS"
        dlg.bt300.Text = "DR데스크"
        dlg.bt650.Text = "DR미팅"
        '----------------------------------- [20140305]
        dlg.bt215.Enabled = False
        dlg.bt385.Enabled = False
        dlg.bt830.Enabled = False
        '------------------------------------ [20140305]
        If Me.p거래처코드 = 0 Then '>>> 서비스거래처로 등록되지 않은 경우
            dlg.ck서비스기록.Text = "필요시 서비스거래처 등록바랍니다"
            dlg.ck서비스기록.Checked = False '>>> [20140409]
            dlg.ck서비스기록.Enabled = False
        End If

        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            FpS.Cells(iR, jrw.pos("기존", True, True)).Value = drVAL(dlg.tb합계.Text, True)
            FpS.Cells(iR, jrw.pos("선택", True, True)).Text = "1"
            jro = True
            Call jsr(True)

            '-------------------------------------------------
            '거래내역 남기는 루틴
            '-------------------------------------------------
            If dlg.ck서비스기록.Checked Then
                Dim newConn As New OleDbConnection(ConnStr)
                Dim cmd As OleDbCommand
                Dim ts As New TIOSHEET

                newConn.Open()

                ' The TIOSHEET instance is disposed right after issuing the number; the update
                ' itself runs only on newConn.
                Dim 번호 = ts.F신규번호(newConn, DTOC(x서버시계, False, 0), "", "", True)

                ts.Dispose()

                cmd = newConn.CreateCommand
                cmd.Parameters.Add("@fields_company_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_date", OleDbType.VarChar, 8)
                cmd.Parameters.Add("@fields_user_no", OleDbType.Integer)    '------------입면체크 
                cmd.Parameters.Add("@fields_client_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_vip_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_memo1", OleDbType.VarChar, 255)
                '----------------------------------------------------------
                cmd.Parameters.Add("@fields_cash", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_charge", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_VAT", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_balance", OleDbType.Decimal)
                '----------------------------------------------------------
                cmd.Parameters.Add("@fields_sale_type", OleDbType.Integer)
                cmd.Parameters.Add("@fields_detail_type", OleDbType.Integer)
                cmd.Parameters.Add("@fields_amount", OleDbType.Decimal)
                cmd.Parameters.Add("@fields_memo2", OleDbType.VarChar, 255)
                cmd.Parameters.Add("@fields_order_no", OleDbType.Integer)
                cmd.Parameters.Add("@fields_number", OleDbType.Integer)

                cmd.Parameters("@fields_number").Value = 번호
                cmd.Parameters("@fields_company_no").Value = 0
                cmd.Parameters("@fields_date").Value = DTOC(x서버시계, False, 0)
                cmd.Parameters("@fields_user_no").Value = 205   '----- 개발자
                cmd.Parameters("@fields_client_no").Value = Me.p거래처코드   '---- 거래처 NO.
                cmd.Parameters("@fields_vip_no").Value = 32 '----- 웹 충전
                cmd.Parameters("@fields_memo1").Value = _
                                dlg.tb기존.Text _
                                & "->" & dlg.tb충전.Text _
                                & "->" & dlg.tb합계.Text _
                                & "->" & dlg.tb비고.Text
                cmd.Parameters("@fields_cash").Value = 0
                cmd.Parameters("@fields_charge").Value = 1
                cmd.Parameters("@fields_VAT").Value = 0
                cmd.Parameters("@fields_balance").Value = 0
                cmd.Parameters("@fields_sale_type").Value = cfg영업고정코드
                cmd.Parameters("@fields_detail_type").Value = 0
                cmd.Parameters("@fields_amount").Value = 0
                cmd.Parameters("@fields_memo2").Value = TimeStamp()
                cmd.Parameters("@fields_order_no").Value = 0

                cmd.CommandText = "Update TBL_SHEET_" & cYY(x서버시계.Year)  '--- 20170228
                cmd.CommandText += " Set" & REPL("A", 15) & "Where fields_number = @fields_number"

                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' The "-002" suffix tells this failure apart from the tax-invoice handler's
                    ' "-001".
                    MsgBox(ex.Message & "-002")
                End Try
                newConn.Close()
            End If

            x서비스_거래처REFRESH = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds a separate print window from a text snapshot of the current sheet; later edits to FpS
    ''' do not reach it.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal args As System.EventArgs) Handles bt인쇄.Click
        If FpS.RowCount = 0 Then Exit Sub

        Dim frm As New frmPRINT
        ' The form is registered in al독립폼 with an empty second element before it is configured.
        al독립폼.Add(New Object() {frm, ""})
        frm.spFIELD = jrw.spFIELD
        frm.spEXTEND = jrw.spEXTEND
        frm.Text = "전자충전업무"
        frm.Title = frm.Text
        frm.c환경폭디폴트 = "*N"
        frm.fp정의(True, True)
        ' Hides every column from index 9 to the last. For example, with 14 columns, columns 9 to
        ' 13 are hidden and columns 0 to 8 print.
        frm.fp.Sheets(0).Columns(9, FpS.ColumnCount - 1).Visible = False
        ' Cells are addressed by the source sheet's row and column counts, so the print sheet
        ' defined by fp정의 needs at least as many columns as FpS.
        frm.fpS.RowCount = FpS.RowCount
        For r As Integer = 0 To FpS.RowCount - 1
            For c As Integer = 0 To FpS.ColumnCount - 1
                ' Only Text is copied, so the print shows values as formatted on screen, not the
                ' underlying Values.
                frm.fpS.Cells(r, c).Text = FpS.Cells(r, c).Text
            Next c
        Next r
        ' Show is non-modal, so the desk screen stays usable while the print window is open.
        frm.Show()
    End Sub
End Class
