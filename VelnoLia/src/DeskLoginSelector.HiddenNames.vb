' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskLoginSelector
    ' Formats of the hour and minute lists and the separator of the checked codes.
    Private Shared ReadOnly gc시간형식 As String = HiddenRuntime.eaFkVdCf4("gc시간형식")
    Private Shared ReadOnly gc분형식 As String = HiddenRuntime.eaFkVdCf4("gc분형식")
    Private Shared ReadOnly gc분형식최종 As String = HiddenRuntime.eaFkVdCf4("gc분형식최종")
    Private Shared ReadOnly gc콤마구분자 As String = HiddenRuntime.eaFkVdCf4("gc콤마구분자")
End Class
