' Adds two parameterless methods to CHUNGU whose empty bodies make each call return at once with
' no effect.
Partial Public Class CHUNGU

    Private Sub F유통밴드()
    End Sub

    Private Sub F경남정보통신()
    End Sub
End Class
