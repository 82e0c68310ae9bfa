Partial Public Class SAWON

    ''' <summary>
    ''' Whether the form is still loading (a run of Excel2 is then refused); no loading state is kept, so never.
    ''' </summary>
    Private Function chk로딩중(ByVal fm As Form) As Boolean
        Return False
    End Function

End Class
