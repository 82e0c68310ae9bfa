' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class XMEMO_editNew
    Private ReadOnly USERNAME As String = HiddenRuntime.eaFkVdCf4("USERNAME")
    Private ReadOnly AT As String = HiddenRuntime.eaFkVdCf4("AT")
    Private ReadOnly FORM_NAME As String = HiddenRuntime.eaFkVdCf4("FORM_NAME")
    Private ReadOnly PIXELSIZE As String = HiddenRuntime.eaFkVdCf4("PIXELSIZE")
End Class
