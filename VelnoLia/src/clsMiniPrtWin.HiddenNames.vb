' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsMiniPrtWin
    Private NotInheritable Class msgEtc
        Public NotInheritable Class SysPrintKinds
            Public Shared ReadOnly StrCutLine As String = HiddenRuntime.eaFkVdCf4("msgEtc.SysPrintKinds.StrCutLine")
        End Class
    End Class
End Class
