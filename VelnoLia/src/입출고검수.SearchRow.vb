Partial Public Class 입출고검수

    ''' <summary>
    ''' After a search has filled the grid: adds the row that SearchBarcodeTo2 keeps as the totals row,
    ''' then lets it mark every line and build the totals.
    ''' </summary>
    Private Sub 제품검색색상()
        If lstItem.RowCount = 0 Then Exit Sub
        lstItem.RowCount += 1
        SearchBarcodeTo2()
    End Sub

    ''' <summary>
    ''' Layout step at load before the window gets its fixed size; the controls keep their designed
    ''' places.
    ''' </summary>
    Private Sub 입출고검수_Resize(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
