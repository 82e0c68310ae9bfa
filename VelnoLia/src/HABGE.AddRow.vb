Imports DrNet

Partial Public Class HABGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one row to the fpS grid of frm인쇄, finding columns through pos, and the caller keeps
    ''' the numbering and totals across calls through ByRef arguments.
    ''' </summary>
    Dim frm인쇄 As frmPRINT
    Private Sub F행추가(ByVal pay As Integer, ByRef NO As Integer, ByVal p1 As Decimal, ByVal p2 As Decimal, ByRef sump1 As Decimal, ByRef sump2 As Decimal)
        If MainModule.Password("MSG") Then Exit Sub
        If p1 = 0 And p2 = 0 Then Exit Sub
        ' NO is raised only for rows actually added, so labels stay consecutive.
        NO += 1
        Dim ROW As Integer
        With frm인쇄
            .fpS.RowCount += 1
            ' The new row's index is the count minus one: 4 rows become 5, so the index is 4.
            ROW = .fpS.RowCount - 1
            .fpS.Cells(ROW, .pos("VM/VD", True)).Text = "" & util.drSTR(NO, 2) & " " & MainUt.GURSTR_Full(pay)
            .fpS.Cells(ROW, .pos("PG", True)).Text = util.TRG(p1, config.xxPICGUM, "")
            .fpS.Cells(ROW, .pos("PC", True)).Text = util.TRG(p2, config.xxPICGUM, "")
            sump1 += p1
            sump2 += p2
        End With

    End Sub


End Class
