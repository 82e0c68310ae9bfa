' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class fp유틸
    ' Column titles of the slip grid, looked up with pos().
    Public ReadOnly fcode As String = HiddenRuntime.eaFkVdCf4("fcode")
    Public ReadOnly fname As String = HiddenRuntime.eaFkVdCf4("fname")
    Public ReadOnly fqty As String = HiddenRuntime.eaFkVdCf4("fqty")
    Public ReadOnly fprice As String = HiddenRuntime.eaFkVdCf4("fprice")
    Public ReadOnly famt As String = HiddenRuntime.eaFkVdCf4("famt")
    Public ReadOnly VAT As String = HiddenRuntime.eaFkVdCf4("VAT")
    Public ReadOnly 부호 As String = HiddenRuntime.eaFkVdCf4("부호")
    Public ReadOnly remark As String = HiddenRuntime.eaFkVdCf4("remark")
    Public ReadOnly descgubun As String = HiddenRuntime.eaFkVdCf4("descgubun")
    Public ReadOnly kind As String = HiddenRuntime.eaFkVdCf4("kind")
End Class
