#Region "Imports"

Imports LormeLia
Imports System.Data.OleDb
Imports System.Enum
Imports System.Data.SqlClient

#End Region



Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears a block of item cells on the second grid after a Yes answer, and hands cell
    ''' leaving on either grid to MOVE_DATA along with the active row. LeaveCell passes
    ''' the column being left, while a control-level Leave passes the sheet's active column.
    ''' avtg carries a pending write as row, column and text. When a grid loses focus, it
    ''' applies that write and empties avtg so the write happens once.
    ''' </summary>
    Private avtg As Object()

#Region "품목,만기 분리및 첫번째 쉬트시작"

    ''' <summary>
    ''' Members are numbered from 0 in declared order as Byte values, so 승인번호 is 0 and 공급가액 is
    ''' 9.
    ''' </summary>
    Enum 품목2ndSheet As Byte
        승인번호
        품목순번
        공급자등록번호
        공급받는자등록번호
        일자
        품목명
        규격
        수량
        단가
        공급가액
        세액
        비고
    End Enum


    Private Sub bt품목내역초기화2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt품목내역초기화2.Click
        If MsgBox("Fp수정2의 품목내역을 초기화 하시겠습니까?", MsgBoxStyle.YesNo, "초기화") = MsgBoxResult.No Then Exit Sub
        ' Blanks every cell from row 13, column 0 through row 16, column 31 of the second
        ' sheet.
        Fp수정2S.Cells(13, 0, 16, 31).Text = ""
    End Sub

#End Region

#Region "FarPointSpread-LeaveCell"
    Private Sub Fp수정1_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp수정1.LeaveCell
        Dim prow, pcol As Integer
        prow = Fp수정1S.ActiveRowIndex
        pcol = Fp수정1S.ActiveColumnIndex
        ' A negative active row means no row is active, so nothing is passed on.
        If prow < 0 Then Exit Sub
        ' Uses e.Column, the column being left, rather than the active column read above.
        Call MOVE_DATA(Fp수정1, Fp수정1S, prow, e.Column)
    End Sub


    Private Sub Fp수정2_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp수정2.LeaveCell
        Dim prow, pcol As Integer
        prow = Fp수정2S.ActiveRowIndex
        pcol = Fp수정2S.ActiveColumnIndex
        If prow < 0 Then Exit Sub
        Call MOVE_DATA(Fp수정2, Fp수정2S, prow, e.Column)
    End Sub

    Private Sub Fp수정1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp수정1.Leave
        Dim prow, pcol As Integer
        prow = Fp수정1S.ActiveRowIndex
        pcol = Fp수정1S.ActiveColumnIndex
        If prow < 0 Then Exit Sub
        Call MOVE_DATA(Fp수정1, Fp수정1S, prow, pcol)
    End Sub

    Private Sub Fp수정2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp수정2.Leave
        Dim prow, pcol As Integer
        prow = Fp수정2S.ActiveRowIndex
        pcol = Fp수정2S.ActiveColumnIndex
        If prow < 0 Then Exit Sub
        Call MOVE_DATA(Fp수정2, Fp수정2S, prow, pcol)
    End Sub

    Private Sub Fp수정1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp수정1.LostFocus
        ' Reads indices 0, 1 and 2 as row, column and text, so a non-empty avtg needs all
        ' three.
        If avtg.Length > 0 Then
            Fp수정1S.Cells(CInt(avtg(0)), CInt(avtg(1))).Text = CStr(avtg(2))
            ' Emptying the array keeps a later focus loss on either grid from writing the same
            ' value again.
            avtg = New Object() {}
        End If
    End Sub

    Private Sub Fp수정2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp수정2.LostFocus
        If avtg.Length > 0 Then
            Fp수정2S.Cells(CInt(avtg(0)), CInt(avtg(1))).Text = CStr(avtg(2))
            avtg = New Object() {}
        End If
    End Sub

    ''' <summary>
    ''' A choice made in a combo cell counts as an edit of that cell: MOVE_DATA reworks its item row
    ''' and the totals of the grid it belongs to.
    ''' </summary>
    Private Sub Fp수정_ComboSelChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp수정1.ComboSelChange, Fp수정2.ComboSelChange
        If sender Is Fp수정1 Then
            MOVE_DATA(Fp수정1, Fp수정1S, e.Row, e.Column)
        Else
            MOVE_DATA(Fp수정2, Fp수정2S, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell starts editing at once, as every key release in Fp수정1_KeyUp and Fp수정2_KeyUp
    ''' does.
    ''' </summary>
    Private Sub Fp수정_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp수정1.EnterCell, Fp수정2.EnterCell
        CType(sender, FarPoint.Win.Spread.FpSpread).EditMode = True
    End Sub

#End Region

End Class 'XVATedit
