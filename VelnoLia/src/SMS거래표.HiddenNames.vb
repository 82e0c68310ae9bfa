' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class SMS거래표
    ' The form's resource strings (rm.GetString("CustomNN")) were taken out with the hidden strings.
    Private NotInheritable Class rm
        Public Shared Function GetString(ByVal name As String) As String
            Return HiddenRuntime.eaFkVdCf4(name)
        End Function
    End Class
End Class
