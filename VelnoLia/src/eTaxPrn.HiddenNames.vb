' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class eTaxPrn
    Private NotInheritable Class strEXKey
        Public Shared ReadOnly setup_type As String = HiddenRuntime.eaFkVdCf4("strEXKey.setup_type")
        Public Shared ReadOnly Relation As String = HiddenRuntime.eaFkVdCf4("strEXKey.Relation")
        Public Shared ReadOnly Client_Information As String = HiddenRuntime.eaFkVdCf4("strEXKey.Client_Information")
    End Class
End Class
