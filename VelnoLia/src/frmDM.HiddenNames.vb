' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frmDM
    ''' <summary>
    ''' Each field is set once, when the class is first used, by passing the field's own name to
    ''' eaFkVdCf4. They are Shared, so every frmDM instance reads the same values.
    ''' </summary>
    Private Shared ReadOnly pcr As String = HiddenRuntime.eaFkVdCf4("pcr")
    Private Shared ReadOnly pcs As String = HiddenRuntime.eaFkVdCf4("pcs")
    Private Shared ReadOnly pct As String = HiddenRuntime.eaFkVdCf4("pct")
    Private Shared ReadOnly pcu As String = HiddenRuntime.eaFkVdCf4("pcu")
    Private Shared ReadOnly pcx As String = HiddenRuntime.eaFkVdCf4("pcx")
    Private Shared ReadOnly pcy As String = HiddenRuntime.eaFkVdCf4("pcy")
    Private Shared ReadOnly pcz As String = HiddenRuntime.eaFkVdCf4("pcz")
    Private Shared ReadOnly pda As String = HiddenRuntime.eaFkVdCf4("pda")
    Private Shared ReadOnly pdd As String = HiddenRuntime.eaFkVdCf4("pdd")
    Private Shared ReadOnly pde As String = HiddenRuntime.eaFkVdCf4("pde")
    ''' <summary>
    ''' pdh wraps its single value in a one-element array.
    ''' </summary>
    Private Shared ReadOnly pdh As String() = {HiddenRuntime.eaFkVdCf4("pdh")}
End Class
