Partial Public Class GURDAY

    ''' <summary>
    ''' Set by 중복제거 for the chosen report: the cfg section of the print layout, and the width and
    ''' font defaults handed to the result form.
    ''' </summary>
    Dim m출력설정키, m출력폭, m출력글꼴 As String

End Class
