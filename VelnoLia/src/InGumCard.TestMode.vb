Partial Public Class InGumCard

    ''' <summary>
    ''' Test-mode run of this screen: no test mode is known, so the screen opens normally.
    ''' </summary>
    Private Function 현재화면_시험모드실행() As Boolean
        Return False
    End Function

End Class
