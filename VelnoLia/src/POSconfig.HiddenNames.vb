' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class POSconfig
    Private NotInheritable Class ehDrugNet
        Public Shared ReadOnly widFrm단가처리법 As String = HiddenRuntime.eaFkVdCf4("ehDrugNet.widFrm단가처리법")
        Public Shared ReadOnly widSPACE As String = HiddenRuntime.eaFkVdCf4("ehDrugNet.widSPACE")
    End Class
End Class
