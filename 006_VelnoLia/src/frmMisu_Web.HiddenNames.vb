' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frmMisu_Web
    Private NotInheritable Class meChkSum
        Public Shared Function pr1(ByVal n As Integer) As Boolean
            Return Not HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
End Class
