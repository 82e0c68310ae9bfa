Partial Public Class DeskTop

    ''' <summary>
    ''' The rights of the signed-in user on this desk, from the role the program stores for him
    ''' (config.xJIGWON, the same role DeskTop_Load sets the screen up by): the administrator holds
    ''' every right, staff hold the viewing right "V". Nobody else holds any.
    ''' </summary>
    Private Function 권한확인(ByVal p권한 As String) As Boolean
        If config.xJIGWON = "관리자" Then Return True
        If config.xJIGWON = "직원" AndAlso p권한 = "V" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' True when the desk function p기능 is locked for the signed-in user, i.e. he lacks the
    ''' viewing right of this desk.
    ''' </summary>
    Private Function 기능잠금(ByVal p기능 As String) As Boolean
        Return Not 권한확인("V")
    End Function

End Class
