Option Strict On

''' <summary>
''' Base pop-up list dialog: every Protected Overridable hook here (SearchKey, InsertKey, modifykey,
''' viewkey, Recentkey, QuickInsertKey) is empty, so its buttons and function keys do nothing until
''' a derived form overrides them, while selecting, cancelling, row moves and border drawing are
''' handled here.
''' </summary>
Public Class fmList

    Private Sub btRecent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRecent.Click
        Recentkey()
    End Sub
    ''' <summary>
    ''' Empty hook reached from btRecent and from F6 in fmList_KeyDown.
    ''' </summary>
    Protected Overridable Sub Recentkey()
    End Sub

    Private Sub SearchKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        SearchKey()
    End Sub
    Private Sub dgvList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvList.DoubleClick
        CloseKey()
    End Sub
    ''' <summary>
    ''' Empty hook reached three ways: btSearch, F5, and Enter typed in tbSearch.
    ''' </summary>
    Protected Overridable Sub SearchKey()
    End Sub
    ''' <summary>
    ''' Selects cell 0 of the previous row, which highlights the whole row because the grid uses
    ''' FullRowSelect, then scrolls up if that row is above the visible area.
    ''' </summary>
    Private Sub MoveUP()
        If dgvList.Rows.Count > 0 Then
            Dim iSi As Integer
            iSi = dgvList.SelectedCells(0).RowIndex '* 선택열 *'

            ' On row 0 nothing changes, so the selection stops at the top.
            If iSi > 0 Then
                dgvList.Rows(dgvList.SelectedCells(0).RowIndex - 1).Cells(0).Selected = True
                ' Example: first displayed row 10 and the selection moves to row 9, so 10 - 9 = 1
                ' > 0 and row 9 becomes the top row.
                If dgvList.FirstDisplayedScrollingRowIndex - dgvList.SelectedCells(0).RowIndex > 0 Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Moves the selection one row down and keeps it no more than 16 rows below the first displayed
    ''' row.
    ''' </summary>
    Private Sub MoveDown()
        If dgvList.Rows.Count > 0 Then
            Dim iSi As Integer
            iSi = dgvList.SelectedCells(0).RowIndex '* 선택열 *'

            ' GetLastRow with DataGridViewElementStates.None gives the last row index, so the
            ' selection stops at the bottom row.
            If iSi <= dgvList.Rows.Count - 1 AndAlso dgvList.SelectedCells(0).RowIndex < dgvList.Rows.GetLastRow(DataGridViewElementStates.None) Then
                dgvList.Rows(dgvList.SelectedCells(0).RowIndex + 1).Cells(0).Selected = True
                ' Example: top row 0 and the selection moves to row 17, so 17 - 0 = 17 > 16 and
                ' the top row becomes 1.
                If dgvList.SelectedCells(0).RowIndex - dgvList.FirstDisplayedScrollingRowIndex > 16 Then
                    dgvList.FirstDisplayedScrollingRowIndex = dgvList.SelectedCells(0).RowIndex - 16
                End If
            End If

        End If
    End Sub
    Private Sub tbSearch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.Enter
        ' The Khaki background marks the search box while it has focus, and Leave restores white.
        tbSearch.BackColor = Color.Khaki
    End Sub
    Private Sub tbSearch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.Leave
        tbSearch.BackColor = Color.White
    End Sub

    Private Sub dgvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvList.KeyDown
        If e.KeyCode = Keys.Return AndAlso dgvList.SelectedCells.Count > 0 AndAlso dgvList.SelectedCells(0).RowIndex >= 0 Then
            ' Marking Enter handled keeps the grid from acting on the key while the dialog is
            ' being accepted.
            e.Handled = True
            CloseKey()
        End If
    End Sub
    Private Sub btSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelect.Click
        CloseKey()
    End Sub
    Private Sub btInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btInsert.Click
        InsertKey()
    End Sub
    Protected Overridable Sub InsertKey()
    End Sub
    Private Sub btModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btModify.Click
        modifykey()
    End Sub
    Protected Overridable Sub modifykey()
    End Sub
    Private Sub btView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btView.Click
        viewkey()
    End Sub
    Protected Overridable Sub viewkey()
    End Sub
    ''' <summary>
    ''' Sets OK only when the grid has rows, so an empty list keeps the dialog open; for a form
    ''' shown with ShowDialog, setting DialogResult is what closes it.
    ''' </summary>
    Private Sub CloseKey()
        If dgvList.Rows.Count > 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub btUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btUp.MouseUp
        MoveUP()
    End Sub
    Private Sub btDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btDown.MouseUp
        MoveDown()
    End Sub
    Private Sub dgvList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden from Load until fmList_Shown makes it visible.
        Me.Visible = False
    End Sub
    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        CloseKeyNo()
    End Sub
    ''' <summary>
    ''' Cancel path shared by btClose and Escape; it sets the result and then closes explicitly.
    ''' </summary>
    Private Sub CloseKeyNo()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub fmList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        drawBorder()
    End Sub
    ''' <summary>
    ''' Paints nine resource images over the form: 40×40 corners plus edges and a body stretched
    ''' between them, all sized from lWidth and lHeight.
    ''' </summary>
    Private Sub drawBorder()
        Dim TGraphics As Graphics
        Dim lHeight As Integer
        Dim lWidth As Integer

        Dim TImageGrayLT As Image
        Dim TImageGrayLB As Image
        Dim TImageGrayRT As Image
        Dim TImageGrayRB As Image
        Dim TImageGrayL As Image
        Dim TImageGrayR As Image
        Dim TImageGrayT As Image
        Dim TImageGrayB As Image
        Dim TImageGrayBody As Image

        ' Draws on a Graphics created from the form, not the one passed to Paint, so Activated can
        ' call this too.
        TGraphics = CreateGraphics()
        ' Each border style subtracts its own allowance from the outer size. Example:
        ' FixedToolWindow, which the designer sets, with Size 980×520 gives lWidth 974 and lHeight
        ' 496.
        Select Case FormBorderStyle
        Case System.Windows.Forms.FormBorderStyle.Sizable
            lWidth = Me.Size.Width - 8
            lHeight = Me.Size.Height - 34

        Case System.Windows.Forms.FormBorderStyle.FixedToolWindow
            lWidth = Me.Size.Width - 6
            lHeight = Me.Size.Height - 24

        Case System.Windows.Forms.FormBorderStyle.SizableToolWindow
            lWidth = Me.Size.Width - 8
            lHeight = Me.Size.Height - 26

        Case System.Windows.Forms.FormBorderStyle.None
            lWidth = Me.Size.Width - 1
            lHeight = Me.Size.Height - 1
        Case System.Windows.Forms.FormBorderStyle.FixedDialog '872.56xp
            lWidth = Me.Size.Width - 6
            lHeight = Me.Size.Height - 32

        Case System.Windows.Forms.FormBorderStyle.Fixed3D   '809 xp
            lWidth = Me.Size.Width - 10
            lHeight = Me.Size.Height - 36

        End Select


        ' Each resource read returns a fresh bitmap, built on every call and disposed at the end.
        TImageGrayLT = My.Resources.grayLT
        TImageGrayRT = My.Resources.grayRT
        TImageGrayLB = My.Resources.grayLB
        TImageGrayRB = My.Resources.grayRB
        TImageGrayL = My.Resources.grayL
        TImageGrayR = My.Resources.grayR

        TImageGrayT = My.Resources.grayT
        TImageGrayB = My.Resources.grayB
        TImageGrayBody = My.Resources.grayBody

        TGraphics.DrawImage(TImageGrayLT, New Rectangle(0, 0, 40, 40))
        ' With lWidth 974, the right corners start at x 934.
        TGraphics.DrawImage(TImageGrayRT, New Rectangle(lWidth - 40, 0, 40, 40))
        ' The top strip starts at x 39, one pixel inside the left corner. With lWidth 974 it is
        ' 909 wide.
        TGraphics.DrawImage(TImageGrayT, New Rectangle(39, 0, lWidth - 65, 40))
        TGraphics.DrawImage(TImageGrayL, New Rectangle(0, 40, 40, lHeight - 65))

        TGraphics.DrawImage(TImageGrayLB, New Rectangle(0, lHeight - 40, 40, 40))
        TGraphics.DrawImage(TImageGrayR, New Rectangle(lWidth - 40, 40, 40, lHeight - 65))
        TGraphics.DrawImage(TImageGrayRB, New Rectangle(lWidth - 40, lHeight - 40, 40, 40))
        TGraphics.DrawImage(TImageGrayB, New Rectangle(39, lHeight - 40, lWidth - 65, 40))
        TGraphics.DrawImage(TImageGrayBody, New Rectangle(39, 39, lWidth - 65, lHeight - 65))

        ' Every bitmap made above is released here, on each paint and each activation.
        TImageGrayBody.Dispose()
        TImageGrayLT.Dispose()
        TImageGrayRT.Dispose()
        TImageGrayLB.Dispose()
        TImageGrayRB.Dispose()
        TImageGrayL.Dispose()
        TImageGrayR.Dispose()
        TImageGrayT.Dispose()
        TImageGrayB.Dispose()
        TGraphics.Dispose()

    End Sub

    Private Sub fmList_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repaints the border whenever the dialog regains activation.
        drawBorder()
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so this sees keys before the focused control. KeySound runs for every key,
    ''' and only Escape and F2–F6 are consumed.
    ''' </summary>
    Private Sub fmList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        KeySound()
        Select Case e.KeyCode
            Case Keys.Escape
                CloseKeyNo()
                e.Handled = True
            Case Keys.F2
                InsertKey()
                e.Handled = True
            Case Keys.F3
                modifykey()
                e.Handled = True
            Case Keys.F4
                viewkey()
                e.Handled = True
            Case Keys.F5
                SearchKey()
                e.Handled = True
            Case Keys.F6
                Recentkey()
                e.Handled = True
            Case Else
                ' Other keys are left unhandled so they still reach the grid or search box.
                e.Handled = False
        End Select
    End Sub
    Private Sub tbSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSearch.KeyPress
        ' Enter in the search box runs the search instead of being passed on as a typed character.
        If e.KeyChar = ChrW(Keys.Return) Then
            SearchKey()
            e.Handled = True
        End If
    End Sub
    Private Sub fmList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Visible = True
        ' DoEvents lets pending window messages, such as painting the now-visible form, run before
        ' Domisol is called.
        Application.DoEvents()
        Domisol()
    End Sub

    Private Sub btQuickInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btQuickInsert.Click
        QuickInsertKey()
    End Sub
    ''' <summary>
    ''' Empty hook reached only from btQuickInsert; no function key is mapped to it.
    ''' </summary>
    Protected Overridable Sub QuickInsertKey()

    End Sub
End Class
