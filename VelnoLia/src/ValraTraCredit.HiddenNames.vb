' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ValraTraCredit
    ' The guard text that the card's load, save and print compare with their own.
    Private Shared ReadOnly arFirC As String = HiddenRuntime.eaFkVdCf4("arFirC")
End Class

Partial Class cl체인모터한페이지인쇄
    ' The guard text that the page print compares with its own.
    Private Shared ReadOnly arFirC As String = HiddenRuntime.eaFkVdCf4("arFirC")
End Class
