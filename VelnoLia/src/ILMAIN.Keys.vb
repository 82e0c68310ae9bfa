Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms
Imports FarPoint.Win.Spread

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    Dim wmu As Integer

    ''' <summary>
    ''' Handles the form's key presses, but only after the check on e6EgGHlmH(10116) passes. Ctrl+S
    ''' and Ctrl+Space move focus to the save button before calling wqa, and only do so while that
    ''' button is enabled. Ctrl+S returns at once, so the same press never reaches the Select Case
    ''' below.
    ''' </summary>
    Private Sub ILMAIN_KeyDown(a As Object, b As KeyEventArgs) Handles MyBase.KeyDown
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10116) = False Then Exit Sub
        If b.Control = True Then
            If b.KeyCode = Keys.S Then
                If bt저장.Enabled Then bt저장.Focus() : bt저장_Click(a, b) : Exit Sub
            End If
        End If

        Dim mR As Integer, mC As Integer
        Select Case b.KeyCode
            ' F7 calls bt최근거래_Click only while the recent-transactions button is enabled.
            Case Keys.F7 : If bt최근거래.Enabled Then bt최근거래_Click(a, b)
            Case Keys.F9
                ' The memo dialog opens only when the sheet has rows and the target cell on the
                ' active row is unlocked. It also needs either the active column to be the named
                ' column or another cell on that row to be nonzero.
                mR = F줄번호(fpS.ActiveRowIndex)
                mC = fpS.ActiveColumnIndex
                If fpS.RowCount > 0 AndAlso fpS.Cells(L1(mR), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870018), True, True)).Locked = False Then
                    If mC = f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870026), True, True) OrElse fpS.Cells(L1(mR), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870034), True, True)).Value <> 0 Then
                        Dim frm As New frmBIGO
                        frm.MinimizeBox = False
                        frm.ShowDialog()
                        ' On OK the dialog's cReturn text goes into the row and a second cell gets
                        ' a fixed text. m변경됨 is set and F행계산 is called for the row. Cancel changes
                        ' nothing, and the dialog is disposed either way.
                        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
                            m변경됨 = True
                            fpS.Cells(L1(mR), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870044), True, True)).Text = frm.cReturn
                            fpS.Cells(L1(mR), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870052), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870064)
                            F행계산(mR, True)
                        End If
                        frm.Dispose()
                    End If
                End If
            Case Keys.Space
                If b.Control And bt저장.Enabled Then bt저장.Focus() : bt저장_Click(a, b)
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Works as a spinner whose own value means nothing; only the direction of change counts. With
    ''' wmu at 5, a new value of 6 moves the date one day forward and 4 moves it one day back. wpl
    ''' runs before the date changes.
    ''' </summary>
    Private Sub Up날짜_ValueChanged(a As Object, b As EventArgs) Handles Up날짜.ValueChanged
        wpl()
        If Up날짜.Value > wmu Then
            dt날짜.Value = dt날짜.Value.AddDays(1)
        Else
            dt날짜.Value = dt날짜.Value.AddDays(-1)
        End If
        ' Storing the new value keeps the next comparison relative to this step.
        wmu = CInt(Up날짜.Value)
        dt날짜.Focus()
    End Sub

    Private Sub ctm일계표인쇄_Click(a As Object, b As EventArgs) Handles ctm일계표인쇄.Click
        ' A failed ChkPass shows a message and opens nothing.
        If ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870076), 4, "") = False Then MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870084)) : Exit Sub
        ' An open form found by F폼존재 is reused rather than opened a second time. A new ILGEPR is
        ' built with mDate only when none exists.
        Dim frm As Form = F폼존재(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870108), "")
        If frm Is Nothing Then
            frm = New ILGEPR(mDate)
        End If
        frm.WindowState = FormWindowState.Normal
        ' The form becomes an MDI child only when the config number is 0; otherwise it shows as a
        ' separate window.
        If cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870124), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870140), "") = 0 Then frm.MdiParent = n메인폼
        frm.Show()
        frm.Focus()
    End Sub

    Private Sub ctm회계전표현라인_Click(a As Object, b As EventArgs) Handles ctm회계전표현라인.Click
        Dim frm As JUNPO
        Dim mR As Integer
        Dim 시작 As Integer = -1
        Dim 끝 As Integer = -1
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10120) = False Then Exit Sub
        '선택된 줄번호
        For mR = 0 To F줄수() - 1
            If fpS.IsSelected(L1(mR), 0) Then
                If 시작 = -1 Then 시작 = mR
                끝 = mR
            End If
        Next
        ' With no selected row, SIGN shows a notice and no voucher opens.
        If 시작 = -1 Or 끝 = -1 Then
            SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870146), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1870204), True, False, True)
            Exit Sub
        End If
        ' The voucher form gets the current entry context and shares this form's sheet, then shows
        ' modally. F현재줄표시(False) runs only after it closes.
        frm = New JUNPO
        frm.mSel = F줄번호(fpS.ActiveRowIndex)
        frm.n시작 = 시작
        frm.n끝 = 끝
        frm.mDate = mDate
        frm.mJunNo = mJunNo
        frm.mCust = mCust
        frm.mCustName = mCustName
        frm.f전체입력 = f
        frm.f전체입력2 = f2
        frm.FpS전표 = fpS
        frm.MinimizeBox = False
        frm.MaximizeBox = False
        frm.ShowDialog()
        F현재줄표시(False)
        frm.Dispose()
    End Sub

    Private Sub ctm회계전표전체_Click(a As Object, b As EventArgs) Handles ctm회계전표전체.Click
        Dim frm As JUNPO
        frm = New JUNPO
        ' Setting all three to -1 tells the voucher form to use every line instead of a selected
        ' range.
        frm.mSel = -1
        frm.n시작 = -1
        frm.n끝 = -1
        frm.mDate = mDate
        frm.mJunNo = mJunNo
        frm.f전체입력 = f
        frm.f전체입력2 = f2
        frm.FpS전표 = fpS
        frm.MinimizeBox = False
        frm.MaximizeBox = False
        frm.ShowDialog()
        F현재줄표시(False)
        frm.Dispose()
    End Sub
End Class
