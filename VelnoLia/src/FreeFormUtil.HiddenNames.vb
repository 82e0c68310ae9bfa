' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module FreeFormUtil
    ''' <summary>
    ''' Each field is read-only and set once, when the module's shared fields are initialized, to
    ''' whatever eaFkVdCf4 returns for the text of the field's own name.
    ''' </summary>
    Private ReadOnly FreeFormColWidth As String = HiddenRuntime.eaFkVdCf4("FreeFormColWidth")
    Private ReadOnly FreeFormContentColWidth As String = HiddenRuntime.eaFkVdCf4("FreeFormContentColWidth")
    Private ReadOnly FreeFormListColWidth As String = HiddenRuntime.eaFkVdCf4("FreeFormListColWidth")
    Private ReadOnly FreeFormListCount As String = HiddenRuntime.eaFkVdCf4("FreeFormListCount")
    Private ReadOnly FreeFormListNo As String = HiddenRuntime.eaFkVdCf4("FreeFormListNo")
    Private ReadOnly FreeFormSuffix As String = HiddenRuntime.eaFkVdCf4("FreeFormSuffix")
    Private ReadOnly FreeFormSuffix_Rep As String = HiddenRuntime.eaFkVdCf4("FreeFormSuffix_Rep")
    Private ReadOnly FreeFormTitle As String = HiddenRuntime.eaFkVdCf4("FreeFormTitle")
    ''' <summary>
    ''' bR1 and bWS follow the same rule: the argument is exactly the field name.
    ''' </summary>
    Private ReadOnly bR1 As String = HiddenRuntime.eaFkVdCf4("bR1")
    Private ReadOnly bWS As String = HiddenRuntime.eaFkVdCf4("bWS")
    ''' <summary>
    ''' The Korean-named fields also pass their own names, so renaming a field without changing its
    ''' argument leaves it holding the value for the old name.
    ''' </summary>
    Private ReadOnly 기초재고 As String = HiddenRuntime.eaFkVdCf4("기초재고")
    Private ReadOnly 기타입출합계 As String = HiddenRuntime.eaFkVdCf4("기타입출합계")
    Private ReadOnly 단품수량 As String = HiddenRuntime.eaFkVdCf4("단품수량")
    Private ReadOnly 배치량 As String = HiddenRuntime.eaFkVdCf4("배치량")
    Private ReadOnly 사용량합계 As String = HiddenRuntime.eaFkVdCf4("사용량합계")
    Private ReadOnly 생산수량 As String = HiddenRuntime.eaFkVdCf4("생산수량")
    Private ReadOnly 재고량 As String = HiddenRuntime.eaFkVdCf4("재고량")
    Private ReadOnly 차변합계 As String = HiddenRuntime.eaFkVdCf4("차변합계")
    Private ReadOnly 총출고수량 As String = HiddenRuntime.eaFkVdCf4("총출고수량")
    Private ReadOnly 총판매수량 As String = HiddenRuntime.eaFkVdCf4("총판매수량")
    Private ReadOnly 출력일 As String = HiddenRuntime.eaFkVdCf4("출력일")
    Private ReadOnly 현재고 As String = HiddenRuntime.eaFkVdCf4("현재고")
    ''' <summary>
    ''' Nothing in the module reassigns these values after initialization.
    ''' </summary>
    Private ReadOnly 현재고량 As String = HiddenRuntime.eaFkVdCf4("현재고량")
End Module
