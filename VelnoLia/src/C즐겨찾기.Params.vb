Partial Public Class C즐겨찾기

    ''' <summary>
    ''' The parameter read메뉴아이콘배열 compares with 1520 before it fills the icon arrays. What it
    ''' counts is in no part and nothing sets it, so it holds 0: the arrays are not filled.
    ''' </summary>
    Private NotInheritable Class EtcParams
        Public Shared ReadOnly check_Rn As Integer = 0
    End Class

End Class
