' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module menuGO
    Private ReadOnly xWindType As String = HiddenRuntime.eaFkVdCf4("xWindType")
End Module
