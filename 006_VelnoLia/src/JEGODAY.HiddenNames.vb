' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class JEGODAY
    Private ReadOnly to거래처 As String = HiddenRuntime.eaFkVdCf4("to거래처")
    Private ReadOnly to금액 As String = HiddenRuntime.eaFkVdCf4("to금액")
    Private ReadOnly to단가 As String = HiddenRuntime.eaFkVdCf4("to단가")
    Private ReadOnly to대체 As String = HiddenRuntime.eaFkVdCf4("to대체")
    Private ReadOnly to번호 As String = HiddenRuntime.eaFkVdCf4("to번호")
    Private ReadOnly to부가세 As String = HiddenRuntime.eaFkVdCf4("to부가세")
    Private ReadOnly to수량 As String = HiddenRuntime.eaFkVdCf4("to수량")
    Private ReadOnly to수량2 As String = HiddenRuntime.eaFkVdCf4("to수량2")
    Private ReadOnly to이월수량 As String = HiddenRuntime.eaFkVdCf4("to이월수량")
    Private ReadOnly to일자 As String = HiddenRuntime.eaFkVdCf4("to일자")
    Private ReadOnly to제품이월수량 As String = HiddenRuntime.eaFkVdCf4("to제품이월수량")
    Private ReadOnly to제품이월수량2 As String = HiddenRuntime.eaFkVdCf4("to제품이월수량2")
    Private ReadOnly to종류 As String = HiddenRuntime.eaFkVdCf4("to종류")
    Private ReadOnly to품목 As String = HiddenRuntime.eaFkVdCf4("to품목")
End Class
