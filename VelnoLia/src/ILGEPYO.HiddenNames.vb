' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ILGEPYO
    ' The settings key and its written default for the report-window choice (CFK.CFK.CPAGE / CROW).
    Private NotInheritable Class CFK
        Public NotInheritable Class CFK
            Public Shared ReadOnly CPAGE As String = HiddenRuntime.eaFkVdCf4("CFK.CFK.CPAGE")
            Public Shared ReadOnly CROW As String = HiddenRuntime.eaFkVdCf4("CFK.CFK.CROW")
        End Class
    End Class
End Class
