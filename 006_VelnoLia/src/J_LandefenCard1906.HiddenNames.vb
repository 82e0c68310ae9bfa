' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_LandefenCard1906
    Private Shared Function eng(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function J_fnc_pmh(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private NotInheritable Class encr
        Public Shared Function L(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function G(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private Shared Function en(ByVal key As String) As Boolean
        Return False
    End Function
End Class
