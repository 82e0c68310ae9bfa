' Holds 기본값, which the POST constructor runs after Fp정의 and before filling tb검색.
Partial Public Class POST

    Private Sub 기본값()
    End Sub
End Class
