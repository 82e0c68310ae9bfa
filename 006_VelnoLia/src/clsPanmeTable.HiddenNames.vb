' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsPanmeTable
    Private Shared Function PRX(ByVal n As Integer) As Boolean
        ' The value with which the code behind each guard runs: 5088, 5096 and 5100 guard code that runs when True, the rest code that runs when False.
        If n = 5088 OrElse n = 5096 OrElse n = 5100 Then Return Not HiddenRuntime.e6EgGHlmH(n)
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
End Class
