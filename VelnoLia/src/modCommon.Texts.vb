' The hidden-string runtime (stubs/HiddenStrings) under the names this module's users read from it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module modCommon
    ''' <summary>The path separator put between the start-up folder and a file name.</summary>
    Public ReadOnly SLASH As String = System.IO.Path.DirectorySeparatorChar.ToString()

    ' Texts whose values are hidden.
    Public ReadOnly MsgError As String = HiddenRuntime.eaFkVdCf4("MsgError")
    Public ReadOnly eWaitCode As String = HiddenRuntime.eaFkVdCf4("eWaitCode")
    Public ReadOnly G_NULLDATE As String = HiddenRuntime.eaFkVdCf4("G_NULLDATE")
End Module
