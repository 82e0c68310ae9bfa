' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GANGIWOL
    ' The first two arguments go with the hidden text; the marker is made of the number alone.
    Private Shared Function F해독(ByVal a As Integer, ByVal b As Integer, ByVal n As Long) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
End Class
