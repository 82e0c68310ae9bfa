' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class JEGODAY
    ''' <summary>
    ''' Each of these fields is a ReadOnly string that is set once for each JEGODAY instance. Its
    ''' value is whatever HiddenRuntime.eaFkVdCf4 returns for the literal beside it, so renaming a
    ''' field leaves its value unchanged, but editing the literal changes it.
    ''' </summary>
    Private ReadOnly to거래처 As String = HiddenRuntime.eaFkVdCf4("to거래처")
    ' The item-name column JEGO_OUT_PRINT tests for blanks (the Decimal abns holds a quantity).
    Private ReadOnly abns열 As String = HiddenRuntime.eaFkVdCf4("abns")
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
    ''' <summary>
    ''' abio through ath are set the same way, each from its own name. Because they are ReadOnly,
    ''' nothing outside a declaration or constructor can reassign them after construction.
    ''' </summary>
    Private ReadOnly abio As String = HiddenRuntime.eaFkVdCf4("abio")
    Private ReadOnly abix As String = HiddenRuntime.eaFkVdCf4("abix")
    Private ReadOnly abju As String = HiddenRuntime.eaFkVdCf4("abju")
    Private ReadOnly aejg As String = HiddenRuntime.eaFkVdCf4("aejg")
    Private ReadOnly ahbg As String = HiddenRuntime.eaFkVdCf4("ahbg")
    Private ReadOnly amaq As String = HiddenRuntime.eaFkVdCf4("amaq")
    Private ReadOnly amvi As String = HiddenRuntime.eaFkVdCf4("amvi")
    Private ReadOnly aree As String = HiddenRuntime.eaFkVdCf4("aree")
    Private ReadOnly ascc As String = HiddenRuntime.eaFkVdCf4("ascc")
    Private ReadOnly ath As String = HiddenRuntime.eaFkVdCf4("ath")
    ''' <summary>
    ''' istNON_AMTCol is set by the same call as the fields above it.
    ''' </summary>
    Private ReadOnly istNON_AMTCol As String = HiddenRuntime.eaFkVdCf4("istNON_AMTCol")
End Class
