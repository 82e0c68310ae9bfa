' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fmAsk보류저장
    Private NotInheritable Class acVBHelper
        Public NotInheritable Class enOkNhWuVuCNOPbMVj
            Public Shared Function eaFkVdCf4(ByVal n As Long) As String
                Return HiddenRuntime.eaFkVdCf4(n)
            End Function
            Public Shared Function e6EgGHlmH(ByVal n As Integer) As Boolean
                Return HiddenRuntime.e6EgGHlmH(n)
            End Function
        End Class
    End Class
End Class
