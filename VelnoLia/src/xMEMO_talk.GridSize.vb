Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread


Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vertical viewport index that the final ShowRow scrolls; it starts at 0, the single pane,
    ''' and becomes 1 when notice rows are pinned in a split.
    ''' </summary>
    Dim mDefViewport0_StartRow As Integer
    ''' <summary>
    ''' When set, one extra row is pinned above the five notice rows.
    ''' </summary>
    Dim mLock긴급 As Byte()
    Dim m읽기전용 As Boolean
    Dim mFp유틸 As fp유틸

    Private Sub fp_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.SizeChanged
        Dim lres As Integer
        Dim curr As Integer
        Dim 내용, 종류 As String
        Dim startH, totH As Integer
        Dim 고정행수 As Integer

        ' Rows are resized only in read-only mode.
        If m읽기전용 = False Then Return
        If fpS.RowCount = 0 Then Return

        ' The active row is remembered so it can be scrolled back into view after the heights
        ' change.
        lres = fpS.ActiveRowIndex

        For curr = 0 To fpS.RowCount - 1
            종류 = fpS.Cells(curr, mFp유틸.pos("종류", True, True)).Text
            내용 = fpS.Cells(curr, mFp유틸.pos("내용", True, True)).Text
            Select Case 종류
                Case "1"
                    If 내용 = "" Then
                        fpS.Rows(curr).Height = fpS.Rows.Default.Height
                    Else
                        fpS.Rows(curr).Height = fpS.Rows(curr).GetPreferredHeight
                    End If
                Case "2"
                    ' With a default height of 20, a type "2" row becomes 20 * 4 + 10 = 90.
                    fpS.Rows(curr).Height = fpS.Rows.Default.Height * 4 + 10
                Case "3" '구분선
                    fpS.Rows(curr).Height = 3
                Case Else
                    fpS.Rows(curr).Height = fpS.Rows.Default.Height
            End Select
        Next

        ' Any earlier split is removed first, so each resize starts from a single pane before a
        ' split is possibly added again.
        fp.RemoveViewport(1, 2)
        mDefViewport0_StartRow = 0

        If ctm본문공지글상단고정.Checked Then
            고정행수 = 5
            If mLock긴급 IsNot Nothing Then 고정행수 += 1
            For curr = 0 To fpS.RowCount - 1
                totH += fpS.Rows(curr).Height
                If curr < 고정행수 Then startH += fpS.Rows(curr).Height
            Next
            ' The pinned pane is capped at half the form height: with a 600-high form, 400 pixels
            ' of pinned rows are cut to 300.
            If startH > Me.Height / 2 Then startH = Me.Height / 2

            ' The pane is split only when all rows together are taller than the grid; the lower,
            ' scrolling pane is then viewport 1.
            If totH > fp.Height Then
                fp.AddViewport(1, 2)
                mDefViewport0_StartRow = 1
                fp.SetViewportPreferredHeight(0, startH)
                fp.ShowRow(0, 0, VerticalPosition.Top)
            End If
            fpS.SetActiveCell(lres, mFp유틸.pos("여부", True, True))
        End If
        ' Scrolls the scrolling pane so the remembered row is at its top.
        fp.ShowRow(mDefViewport0_StartRow, lres, VerticalPosition.Top)

    End Sub

    Private Sub 긴급_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb긴급.Click
        ' Any colour other than red turns red.
        If lb긴급.ForeColor = Color.Red Then
            lb긴급.ForeColor = Color.Black
        Else
            lb긴급.ForeColor = Color.Red
        End If
    End Sub
End Class
