' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class GurBeltevex
    Private ReadOnly PR_GUR_BELTEVEX As String = HiddenRuntime.eaFkVdCf4("PR_GUR_BELTEVEX")
    Private ReadOnly PG_GUR_BELTEVEX As String = HiddenRuntime.eaFkVdCf4("PG_GUR_BELTEVEX")
    Private ReadOnly PG_SET_GRID_GURAN As String = HiddenRuntime.eaFkVdCf4("PG_SET_GRID_GURAN")
End Class
