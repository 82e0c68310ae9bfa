Imports FarPoint.Win.Spread
Partial Public Class 대용라벨_단가표
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set in Form_Load to pick the grid; bt확인_Click reads the Fp대용 sheet when True and the Fp신양
    ''' sheet when False.
    ''' </summary>
    Private is대용선택 As Boolean

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IsTtt As Boolean
        Dim 병원코드, 병원치과명 As String
        IsTtt = False

        병원코드 = "86241"
        병원치과명 = "telsaren"

        ' Both the number and the name must match; if either differs, the Fp신양 grid is shown.
        If svCOMPNO = 병원코드 And svCOMPANY = 병원치과명 Then IsTtt = True

        If IsTtt Then
            is대용선택 = True
            Fp대용.Visible = True
            Fp대용S.Visible = True
            Fp신양.Visible = False
            Fp신양S.Visible = False
            Exit Sub
        Else
            is대용선택 = False
            Fp대용.Visible = False
            Fp대용S.Visible = False
            Fp신양.Visible = True
            Fp신양S.Visible = True
        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim Swid, SRow As Integer
        Dim colorx As System.Drawing.Color

        If is대용선택 Then
            SRow = Fp대용S.ActiveRowIndex
            Swid = Fp대용S.ActiveColumnIndex
            ' Only non-blank cells get the color check, so a blank active cell goes straight to
            ' drVAL with empty text.
            If Fp대용S.Cells(SRow, Swid).Text.Trim.Length > 0 Then
                colorx = Fp대용S.Cells(SRow, Swid).ForeColor
                ' Colors are compared as strings, so the cell must carry the named Blue; an
                ' unnamed color with the same ARGB prints differently and is rejected.
                If colorx.ToString <> Color.Blue.ToString Then
                    MsgBox("등록된 재료가 아닙니다.")
                    Exit Sub
                End If
            End If
            n리턴 = drVAL(Fp대용S.Cells(SRow, Swid).Text, True)
            ' DialogResult is set before Close so that the ShowDialog caller sees OK and can read
            ' n리턴.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' Repeats the same check and return for the Fp신양 sheet.
            SRow = Fp신양S.ActiveRowIndex
            Swid = Fp신양S.ActiveColumnIndex
            If Fp신양S.Cells(SRow, Swid).Text.Trim.Length > 0 Then
                colorx = Fp신양S.Cells(SRow, Swid).ForeColor
                If colorx.ToString <> Color.Blue.ToString Then
                    MsgBox("등록된 재료가 아닙니다.")
                    Exit Sub
                End If
            End If
            n리턴 = drVAL(Fp신양S.Cells(SRow, Swid).Text, True)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double-click reuses the confirm path, so the same color rule applies, and it reads the
    ''' sheet's active cell rather than e's row and column.
    ''' </summary>
    Private Sub Fp대용_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp대용.CellDoubleClick
        bt확인_Click(sender, e)
    End Sub

    Private Sub Fp신양_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp신양.CellDoubleClick
        bt확인_Click(sender, e)
    End Sub

    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub

End Class
