' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class eMailCount
    ' Settings names of the sender.
    Private NotInheritable Class LI
        Public Shared ReadOnly 발신인 As String = HiddenRuntime.eaFkVdCf4("LI.발신인")
    End Class
    ' Settings names of the sender.
    Private NotInheritable Class UNITEXT
        Public Shared ReadOnly 발신환경 As String = HiddenRuntime.eaFkVdCf4("UNITEXT.발신환경")
    End Class
End Class
