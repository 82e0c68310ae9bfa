' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class XCARD
    Private ReadOnly mspint As String = HiddenRuntime.eaFkVdCf4("mspint")
    Private ReadOnly mspcard As String = HiddenRuntime.eaFkVdCf4("mspcard")
    Private ReadOnly MOWHERE As String = HiddenRuntime.eaFkVdCf4("MOWHERE")
End Class
