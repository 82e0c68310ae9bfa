Partial Public Class 입출고검수

    ''' <summary>
    ''' After rows are hidden or shown, the totals row is computed again.
    ''' </summary>
    Private Sub F합계()
        SearchBarcodeTo2()
    End Sub
End Class
