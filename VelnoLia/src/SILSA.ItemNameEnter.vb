Partial Public Class SILSA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter in the item-name box runs the item search of the search button.
    ''' </summary>
    Private Sub 품명엔터(ByVal a As Object, ByVal b As System.EventArgs)
        bt품목검색_Click(a, b)
    End Sub
End Class
