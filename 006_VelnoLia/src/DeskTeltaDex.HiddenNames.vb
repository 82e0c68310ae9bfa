' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskTeltaDex
    Private Class enOkNhWuVuCNOPbMVj
        Inherits HiddenRuntime
    End Class
    Private Shared Function sa(ByVal key As String) As Boolean
        Return False
    End Function
End Class
