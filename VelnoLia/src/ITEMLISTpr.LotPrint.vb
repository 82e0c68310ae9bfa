' Adds a private 로트인쇄 routine to ITEMLISTpr; calling it does nothing.
Partial Public Class ITEMLISTpr

    Private Sub 로트인쇄()
    End Sub
End Class
