' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module util
    Private ReadOnly KIM_MST As String = HiddenRuntime.eaFkVdCf4("KIM_MST")
    Private ReadOnly KimsJournal As String = HiddenRuntime.eaFkVdCf4("KimsJournal")
    Private ReadOnly K거래처 As String = HiddenRuntime.eaFkVdCf4("K거래처")
    Private ReadOnly K명함 As String = HiddenRuntime.eaFkVdCf4("K명함")
    Private ReadOnly K명함주소록 As String = HiddenRuntime.eaFkVdCf4("K명함주소록")
    Private ReadOnly K부가세 As String = HiddenRuntime.eaFkVdCf4("K부가세")
    Private ReadOnly K사원 As String = HiddenRuntime.eaFkVdCf4("K사원")
    Private ReadOnly K어음 As String = HiddenRuntime.eaFkVdCf4("K어음")
    Private ReadOnly K어음책 As String = HiddenRuntime.eaFkVdCf4("K어음책")
    Private ReadOnly K전표 As String = HiddenRuntime.eaFkVdCf4("K전표")
    Private ReadOnly K품목 As String = HiddenRuntime.eaFkVdCf4("K품목")
    Private ReadOnly LEE_CFG As String = HiddenRuntime.eaFkVdCf4("LEE_CFG")
    Private ReadOnly cCPI As String = HiddenRuntime.eaFkVdCf4("cCPI")
    Private ReadOnly cCPO As String = HiddenRuntime.eaFkVdCf4("cCPO")
    Private ReadOnly cSPC1 As String = HiddenRuntime.eaFkVdCf4("cSPC1")
    Private ReadOnly cSPC15 As String = HiddenRuntime.eaFkVdCf4("cSPC15")
    Private ReadOnly kjo_CUS As String = HiddenRuntime.eaFkVdCf4("kjo_CUS")

    ' 암호해독("…") takes a hidden string's key (not the program's stored data; that goes through CEncry).
    Private Function 암호해독(ByVal key As String) As String
        Return HiddenRuntime.eaFkVdCf4(key)
    End Function
End Module
