Partial Public Class SMSimg

    ''' <summary>
    ''' The kinds of right the buttons of this screen ask for.
    ''' </summary>
    Private Enum m권한
        검색
        실행
        시스템
    End Enum

    ''' <summary>
    ''' True when the signed-in user holds the right of this screen, read from his stored
    ''' permission text: menuGO opens SMSimg under the 기타 menu's right 1 (ChkPass(Initial.MAIN기타, 1)).
    ''' Every kind rests on that right; nothing is granted without it.
    ''' </summary>
    Private Function 접근제한(ByVal 권한 As m권한) As Boolean
        Return config.ChkPass(Initial.MAIN기타, 1)
    End Function

    ''' <summary>
    ''' Load-time step for the row colours of the message grid; the grid keeps its sheet colours.
    ''' </summary>
    Private Sub m행색변경(ByVal b변경 As Boolean)
    End Sub

End Class
