' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk통화관리창
    Private Shared Function ENV(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared ReadOnly dn_path As String = HiddenRuntime.eaFkVdCf4("dn_path")
    ' The runtime's guard under the name ed3: most data handlers run only while xDESINT111 is True, and
    ' the runtime's guards let the code behind them run.
    Private NotInheritable Class ed3
        Public Shared ReadOnly xDESINT111 As Boolean = True
    End Class
End Class
