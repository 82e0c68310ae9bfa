' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class CWeather
    ' The separators the bulletin's sub-fields are split on (notice parts, regions, rates and parts of a
    ' row, news titles, news links, notices, rows of a day).
    Private ReadOnly xAry As String() = { _
        HiddenRuntime.eaFkVdCf4("xAry(0)"), HiddenRuntime.eaFkVdCf4("xAry(1)"), HiddenRuntime.eaFkVdCf4("xAry(2)"), _
        HiddenRuntime.eaFkVdCf4("xAry(3)"), HiddenRuntime.eaFkVdCf4("xAry(4)"), HiddenRuntime.eaFkVdCf4("xAry(5)"), _
        HiddenRuntime.eaFkVdCf4("xAry(6)")}
End Class
