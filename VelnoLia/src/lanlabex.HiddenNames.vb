' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class lanlabex
    ' Shared: EXEFILE2 and CLNTINI2 are initialised from these before any instance field.
    Private Shared ReadOnly cellVar1 As String = HiddenRuntime.eaFkVdCf4("cellVar1")
    Private Shared ReadOnly LblCaption2 As String = HiddenRuntime.eaFkVdCf4("LblCaption2")
    ' A guard of the e6EgGHlmH kind left without its number; like the runtime's guards it lets the guarded code run.
    Private Shared ReadOnly ocx As Boolean = True
End Class
