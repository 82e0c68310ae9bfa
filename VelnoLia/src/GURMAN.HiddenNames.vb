' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GURMAN
    Private Shared Function en(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
    Private Shared ReadOnly aGURMANid As String = HiddenRuntime.eaFkVdCf4("aGURMANid")
    Private Shared ReadOnly F3으로설정 As String = HiddenRuntime.eaFkVdCf4("F3으로설정")
    ' The guard vaj asks before adding the totals row.
    Private NotInheritable Class d8
        Public Shared Function d8984() As Boolean
            Return HiddenRuntime.e6EgGHlmH(8984)
        End Function
    End Class
End Class
