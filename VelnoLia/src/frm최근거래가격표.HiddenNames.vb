' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frm최근거래가격표
    Private NotInheritable Class Etc
        Public Shared Function dncox(ByVal n As Integer) As Object
            Return HiddenRuntime.TextOrGuard(n, 8244)
        End Function
    End Class
    ''' <summary>
    ''' SQL pieces of the recent-price queries (即Rp., 즉매. in the sources), hidden text.
    ''' </summary>
    Private NotInheritable Class 即Rp
        Public Shared ReadOnly 거래처별최근입출력단가 As String = HiddenRuntime.eaFkVdCf4("即Rp.거래처별최근입출력단가")
    End Class
    Private NotInheritable Class 즉매
        Public Shared ReadOnly 최근거래가격표 As String = HiddenRuntime.eaFkVdCf4("즉매.최근거래가격표")
    End Class
End Class
