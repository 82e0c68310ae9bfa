Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When e6EgGHlmH(8260) is true, nothing is filled and ret_bigo keeps whatever the caller put
    ''' there.
    ''' </summary>
    Private Sub 선택()
        Dim aa As String
        Dim 매입수량적용 As Boolean

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(8260) Then

        Else
            Dim rw As Integer
            Dim rwm As Integer

            rw = Me.FpS.ActiveRowIndex
            rwm = Me.FpS매입.ActiveRowIndex

            ' The caller's remark is parked in aa and ret_bigo is cleared. Only the default branch
            ' with cfgFJUNINP12 = 7 restores it; otherwise ret_bigo stays Nothing unless a later
            ' step sets it.
            aa = ret_bigo
            ret_bigo = Nothing

            cfg(eaFkVdCf4(1524800), eaFkVdCf4(1524844))   '최근 거래기준 비고활용

            ' Index 1 takes the remark from the purchase sheet's active row, index 2 from the
            ' sales sheet's active row, and any other index uses the caller's remark.
            Select Case cb비고활용.SelectedIndex
                Case 1       '매입비고
                    If FpS매입.RowCount > 0 Then
                        ret_bigo = FpS매입.Cells(rwm, Me.fpu매입.pos(eaFkVdCf4(1524850), True, True)).Text

                        ' With the box checked, the purchase row's quantity becomes ret_ea, and
                        ' 매입수량적용 stops the sales quantity below from overwriting it.
                        If ck매입수량호출.Checked Then
                            cfg(eaFkVdCf4(1524858), eaFkVdCf4(1524902))     '최근단가 최근거래
                            ret_ea = CDec(drVAL(FpS매입.Cells(rwm, Me.fpu매입.pos(eaFkVdCf4(1524908), True, True)).Text, True))
                            매입수량적용 = True
                        End If
                    End If
                Case 2    '매출비고
                    ' The sales remark is copied only when the checked column's text differs from
                    ' the comparison value; otherwise ret_bigo stays Nothing.
                    If FpS.RowCount > 0 AndAlso Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1524916), True, True)).Text <> eaFkVdCf4(1524924) Then
                        ret_bigo = Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1524942), True, True)).Text

                    End If
                Case Else
                    '다이렉트 출고등록에서 호출
                    If cfgFJUNINP12 = 7 Then
                        ret_bigo = aa
                    End If
            End Select

            '단가,수량,비고
            If FpS.RowCount > 0 Then
                ' The sales row's quantity is used unless the purchase quantity was already
                ' applied, and the price always comes from the sales row. If FpS is empty, ret_ea
                ' and ret_price keep their earlier values.
                If Not 매입수량적용 Then
                    ret_ea = CDec(drVAL(Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1524950), True, True)).Text, True))
                End If
                ret_price = CDec(drVAL(Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1524958), True, True)).Text, True))
                rts = CDec(drVAL(Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1524966), True, True)).Text, True))
                ' When cfgFWORK is 7, the item row for ITEMCODE is read. If a field of its first
                ' row equals 11, the remark chosen above is replaced by another sales column.
                If cfgFWORK = 7 Then
                    Dim DA As OleDbDataAdapter
                    Dim DT As DataTable
                    Dim SQL As String
                    Dim CONN As New OleDbConnection(ConnStr)

                    SQL = eaFkVdCf4(1524976) & ItemUT.ItemRead(eaFkVdCf4(1525046), ITEMCODE, False, False)
                    DA = New OleDbDataAdapter(SQL, CONN)
                    DT = New DataTable
                    DA.Fill(DT)
                    DA.Dispose()
                    CONN.Dispose()
                    If DT.Rows.Count > 0 Then
                        If NullToNum(DT.Rows(0)(eaFkVdCf4(1525066))) = 11 Then
                            ret_bigo = Me.FpS.Cells(rw, Me.rue.pos(eaFkVdCf4(1525080), True, True)).Text
                        End If
                    End If
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Both branches return OK, even when the sales sheet is empty; 선택 always runs first, so the
    ''' results are set before Close.
    ''' </summary>
    Private Sub ICON선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt선택.Click
        선택()
        If FpS.RowCount > 0 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a sales row behaves exactly like the select button.
    ''' </summary>
    Private Sub Fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellDoubleClick
        ICON선택_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Escape as well as Enter accepts the current row rather than cancelling, and e.Handled keeps
    ''' the key from reaching the grid.
    ''' </summary>
    Private Sub Fp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape, Keys.Enter
                e.Handled = True
                ICON선택_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Disabling the timer first makes this run once. It hides the dummy button, puts focus on the
    ''' sales grid and turns on KeyPreview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        bt더미.Visible = False
        Fp.Focus()
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' On the purchase grid, both keys also select through the same path as the button.
    ''' </summary>
    Private Sub Fp매입_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp매입.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                ICON선택_Click(sender, e)
            Case Keys.Enter
                e.Handled = True
                ICON선택_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The chosen index goes into cfgFJUNLASTIB and is saved through cfg. Index 0 hides the
    ''' purchase grid and any other index shows it; the panel height is then recomputed and a
    ''' message is shown.
    ''' </summary>
    Private Sub cb매입내역조건_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb매입내역조건.SelectedIndexChanged
        If is로드완료 = False Then Exit Sub
        cfgFJUNLASTIB = cb매입내역조건.SelectedIndex
        cfg(eaFkVdCf4(1525088), CStr(cfgFJUNLASTIB))  '최근거래기준 매입내역
        If cfgFJUNLASTIB = 0 Then
            Fp매입.Visible = False
        Else
            Fp매입.Visible = True
        End If
        Panel1_Resize(sender, e)
        MsgBox(eaFkVdCf4(1525112))

    End Sub

    ''' <summary>
    ''' Reads the item row for itemcode on the given connection. It returns one field of the first
    ''' row only when another field is 0, and returns 0 when there is no row or that field is
    ''' nonzero.
    ''' </summary>
    Function HAL_PR(ByVal ParamConn As OleDbConnection, ByVal itemcode As Integer) As Decimal
        Dim DA As OleDbDataAdapter
        Dim DT As DataTable = Nothing
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(8264) Then

        Else
            Dim SQL As String
            SQL = eaFkVdCf4(1525138) & ItemUT.ItemReadFast(ParamConn, eaFkVdCf4(1525208), itemcode, False, False)
            DA = New OleDbDataAdapter(SQL, ParamConn)
            DT = New DataTable
            DA.Fill(DT)
        End If
        If DT.Rows.Count > 0 Then
            If NullToNum(DT.Rows(0)(eaFkVdCf4(1525228))) = 0 Then
                Return NullToNum(DT.Rows(0)(eaFkVdCf4(1525242)))
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The purchase-quantity box is enabled only at index 1, because 선택 reads it only for the
    ''' purchase remark. Its Checked state is left unchanged.
    ''' </summary>
    Private Sub cb최근비고_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb비고활용.SelectedIndexChanged
        If cb비고활용.SelectedIndex = 1 Then
            '매입비고인경우
            Me.ck매입수량호출.Enabled = True
        Else
            Me.ck매입수량호출.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Moves the active row up one, selects it and scrolls it to the top; at row 0 nothing happens.
    ''' </summary>
    Private Sub bt위로_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt위로.Click
        Dim rw As Integer
        rw = Me.FpS.ActiveRowIndex

        If Me.FpS.RowCount > 0 And (rw - 1) >= 0 Then
            Me.FpS.SetActiveCell(rw - 1, 0)
            Me.FpS.AddSelection(rw - 1, 0, 1, 1)
            Me.Fp.ShowRow(0, (rw - 1), VerticalPosition.Top)
        End If

    End Sub

    Private Sub bt아래로_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt아래로.Click
        Dim rw As Integer
        rw = Me.FpS.ActiveRowIndex

        ' With 5 rows and the active row at 4, rw + 1 = 5 is not below 5, so the selection stays
        ' on the last row.
        If Me.FpS.RowCount > 0 And (rw + 1) < Me.FpS.RowCount Then
            Me.FpS.SetActiveCell(rw + 1, 0)
            Me.FpS.AddSelection(rw + 1, 0, 1, 1)
            Me.Fp.ShowRow(0, (rw + 1), VerticalPosition.Top)
        End If

    End Sub


    Private Sub ckAS상담표시_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAS상담표시.CheckedChanged

    End Sub

    Private Sub ck제조전표포함_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck제조전표포함.CheckedChanged

    End Sub

    Private Sub ck최근1년매출액_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck최근1년매출액.CheckedChanged

    End Sub

    Private Sub frm최근거래가격표_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' rul is refreshed with the current time in milliseconds each time this handler runs.
        rul = ToMiliSECOND(Now)
    End Sub

#Region "전체 View"

    ''' <summary>
    ''' With the purchase grid shown, Panel1 is only capped at the form height minus 150: a 600 form
    ''' and a 500 panel give 450. With the grid hidden, the panel is always set to the height minus
    ''' 100.
    ''' </summary>
    Private Sub Panel1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Resize


        If Fp매입.Visible = True Then
            If Panel1.Height > Me.Height - 150 Then Panel1.Height = Me.Height - 150

        Else
            Panel1.Height = Me.Height - 100
        End If
    End Sub

    Private Sub frm최근거래가격표_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Form resizes reuse the panel rule, so both grids follow the window.
        Panel1_Resize(sender, e)
    End Sub
#End Region

End Class
