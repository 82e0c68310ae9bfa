' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DOT
    ''' <summary>
    ''' Each field here is filled once, when DOT's shared members are first initialized, by passing
    ''' the field's own name to eaFkVdCf4 as the lookup key. Being ReadOnly, the values then stay
    ''' fixed for the life of the program.
    ''' </summary>
    Private Shared ReadOnly e_거래처명 As String = HiddenRuntime.eaFkVdCf4("e_거래처명")
    Private Shared ReadOnly e_거래처번호 As String = HiddenRuntime.eaFkVdCf4("e_거래처번호")
    Private Shared ReadOnly e_거래처전번 As String = HiddenRuntime.eaFkVdCf4("e_거래처전번")
    Private Shared ReadOnly e_공급가액 As String = HiddenRuntime.eaFkVdCf4("e_공급가액")
    Private Shared ReadOnly e_단가 As String = HiddenRuntime.eaFkVdCf4("e_단가")
    Private Shared ReadOnly e_메입대표 As String = HiddenRuntime.eaFkVdCf4("e_메입대표")
    Private Shared ReadOnly e_메입업태 As String = HiddenRuntime.eaFkVdCf4("e_메입업태")
    Private Shared ReadOnly e_메입종목 As String = HiddenRuntime.eaFkVdCf4("e_메입종목")
    Private Shared ReadOnly e_메입주소 As String = HiddenRuntime.eaFkVdCf4("e_메입주소")
    Private Shared ReadOnly e_미납금 As String = HiddenRuntime.eaFkVdCf4("e_미납금")
    Private Shared ReadOnly e_세액 As String = HiddenRuntime.eaFkVdCf4("e_세액")
    Private Shared ReadOnly e_소비자가 As String = HiddenRuntime.eaFkVdCf4("e_소비자가")
    Private Shared ReadOnly e_수량 As String = HiddenRuntime.eaFkVdCf4("e_수량")
    Private Shared ReadOnly e_입금액 As String = HiddenRuntime.eaFkVdCf4("e_입금액")
    Private Shared ReadOnly e_전회잔액 As String = HiddenRuntime.eaFkVdCf4("e_전회잔액")
    Private Shared ReadOnly e_총잔액 As String = HiddenRuntime.eaFkVdCf4("e_총잔액")
    Private Shared ReadOnly e_출하단가 As String = HiddenRuntime.eaFkVdCf4("e_출하단가")
    Private Shared ReadOnly e_판매금액 As String = HiddenRuntime.eaFkVdCf4("e_판매금액")
    Private Shared ReadOnly e_판매번호 As String = HiddenRuntime.eaFkVdCf4("e_판매번호")
    Private Shared ReadOnly e_품목명 As String = HiddenRuntime.eaFkVdCf4("e_품목명")
    ''' <summary>
    ''' hYES follows the same rule as the e_ fields above. Because each key is a literal string,
    ''' renaming a field leaves its key, and so its value, as it was; editing the literal changes
    ''' what is looked up.
    ''' </summary>
    Private Shared ReadOnly hYES As String = HiddenRuntime.eaFkVdCf4("hYES")
End Class
