' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module POSutil
    ' The sale sheet's column names (eja2.*), which are hidden text.
    Private NotInheritable Class eja2
        ''' <summary>
        ''' Each column name is read once, when the class is first used, by passing
        ''' HiddenRuntime.eaFkVdCf4 a key made of "eja2." and the field's own name. The fields are
        ''' Shared ReadOnly, so the text stays fixed for the rest of the run.
        ''' </summary>
        Public Shared ReadOnly Bar떼기 As String = HiddenRuntime.eaFkVdCf4("eja2.Bar떼기")
        Public Shared ReadOnly Custcode As String = HiddenRuntime.eaFkVdCf4("eja2.Custcode")
        Public Shared ReadOnly Jamok As String = HiddenRuntime.eaFkVdCf4("eja2.Jamok")
        Public Shared ReadOnly mTax As String = HiddenRuntime.eaFkVdCf4("eja2.mTax")
        ''' <summary>
        ''' Each key repeats its field name exactly, including the Korean text and suffixes such as
        ''' _IN and _9. Renaming a field does not change its key string, so the field still gets the
        ''' same text.
        ''' </summary>
        Public Shared ReadOnly nvc원가_IN As String = HiddenRuntime.eaFkVdCf4("eja2.nvc원가_IN")
        Public Shared ReadOnly onlyOneYn As String = HiddenRuntime.eaFkVdCf4("eja2.onlyOneYn")
        Public Shared ReadOnly xxx공급가_IN As String = HiddenRuntime.eaFkVdCf4("eja2.xxx공급가_IN")
        Public Shared ReadOnly xxx단가_IN As String = HiddenRuntime.eaFkVdCf4("eja2.xxx단가_IN")
        Public Shared ReadOnly xxx부가세_IN As String = HiddenRuntime.eaFkVdCf4("eja2.xxx부가세_IN")
        Public Shared ReadOnly 사입처 As String = HiddenRuntime.eaFkVdCf4("eja2.사입처")
        Public Shared ReadOnly 수량 As String = HiddenRuntime.eaFkVdCf4("eja2.수량")
        Public Shared ReadOnly 수량2 As String = HiddenRuntime.eaFkVdCf4("eja2.수량2")
        Public Shared ReadOnly 자동원가 As String = HiddenRuntime.eaFkVdCf4("eja2.자동원가")
        Public Shared ReadOnly 제품코드 As String = HiddenRuntime.eaFkVdCf4("eja2.제품코드")
        Public Shared ReadOnly 품명_9 As String = HiddenRuntime.eaFkVdCf4("eja2.품명_9")
        Public Shared ReadOnly 합계금액 As String = HiddenRuntime.eaFkVdCf4("eja2.합계금액")
    End Class
End Module
