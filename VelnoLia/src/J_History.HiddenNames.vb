' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_History
    Private NotInheritable Class アイオニア
        Public NotInheritable Class GS
            Public NotInheritable Class [Shared]
                Public Shared Function 고정값(ByVal n As Integer) As String
                    Return HiddenRuntime.eaFkVdCf4(n)
                End Function
            End Class
        End Class
    End Class
End Class
