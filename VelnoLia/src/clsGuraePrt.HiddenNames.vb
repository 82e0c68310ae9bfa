' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class clsGuraePrt
    ' The field separator PrtByGue writes after every field.
    Private Shared ReadOnly SPC As String = HiddenRuntime.eaFkVdCf4("SPC")
End Class
