' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GURMULTI
    Private Shared Function MP_Check(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared ReadOnly doc_SGONGS As String = HiddenRuntime.eaFkVdCf4("doc_SGONGS")
    Private Shared ReadOnly doc_SGONG1 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG1")
    Private Shared ReadOnly doc_SGONG2 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG2")
    Private Shared ReadOnly doc_SGONG3 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG3")
    Private Shared ReadOnly doc_SGONG4 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG4")
    Private Shared ReadOnly doc_SGONG5 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG5")
    Private Shared ReadOnly doc_SGONG6 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG6")
    Private Shared ReadOnly doc_SGONG7 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG7")
    Private Shared ReadOnly doc_SGONG8 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG8")
    Private Shared ReadOnly doc_SGONG9 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG9")
    Private Shared ReadOnly doc_SGONG10 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG10")
    Private Shared ReadOnly doc_SGONG11 As String = HiddenRuntime.eaFkVdCf4("doc_SGONG11")
    Private Shared ReadOnly doc_SGONGU As String = HiddenRuntime.eaFkVdCf4("doc_SGONGU")
    Private Shared ReadOnly TEZNET As String = HiddenRuntime.eaFkVdCf4("TEZNET")
    Private Shared ReadOnly S거래한선 As String = HiddenRuntime.eaFkVdCf4("S거래한선")
    ' Settings checks this class asks under names nothing declares (ENV("4"), vkk.일반, Sm.GPR("9428")).
    ' They are routed like the runtime's guards: the code behind them runs.
    Private Shared Function ENV(ByVal key As String) As Integer
        Return 1
    End Function
    Private NotInheritable Class vkk
        Public Shared ReadOnly 일반 As Boolean = True
    End Class
    Private NotInheritable Class Sm
        Public Shared Function GPR(ByVal key As String) As Boolean
            Return True
        End Function
    End Class
End Class
