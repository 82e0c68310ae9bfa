' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Module MAINUT3
    ''' <summary>
    ''' Each string is looked up once, when the module's fields are initialized, by passing a
    ''' literal key to HiddenRuntime.eaFkVdCf4. The key matches the field name, but it is plain
    ''' text, so renaming a field leaves its key unchanged.
    ''' </summary>
    Private ReadOnly FNC_CARD_CODEINPUT As String = HiddenRuntime.eaFkVdCf4("FNC_CARD_CODEINPUT")
    Private ReadOnly FNC_EXP_CODEINPUT As String = HiddenRuntime.eaFkVdCf4("FNC_EXP_CODEINPUT")
    Private ReadOnly FNC_GENERAL_CODEINPUT As String = HiddenRuntime.eaFkVdCf4("FNC_GENERAL_CODEINPUT")
    Private ReadOnly FNC_GENERAL_Or_YENTRY As String = HiddenRuntime.eaFkVdCf4("FNC_GENERAL_Or_YENTRY")
    Private ReadOnly FNC_GENERAL_상품 As String = HiddenRuntime.eaFkVdCf4("FNC_GENERAL_상품")
    Private ReadOnly FNC_ITEM_CODEINPUT As String = HiddenRuntime.eaFkVdCf4("FNC_ITEM_CODEINPUT")
    Private ReadOnly FNC_SEMIAUTO_EDIT As String = HiddenRuntime.eaFkVdCf4("FNC_SEMIAUTO_EDIT")
    Private ReadOnly FNC_거래처 As String = HiddenRuntime.eaFkVdCf4("FNC_거래처")
    Private ReadOnly FNC_거래처수 As String = HiddenRuntime.eaFkVdCf4("FNC_거래처수")
    Private ReadOnly FNC_거래처찾기창거래처신규등록사용방법 As String = HiddenRuntime.eaFkVdCf4("FNC_거래처찾기창거래처신규등록사용방법")
    Private ReadOnly FNC_거래처코드 As String = HiddenRuntime.eaFkVdCf4("FNC_거래처코드")
    Private ReadOnly FNC_명함 As String = HiddenRuntime.eaFkVdCf4("FNC_명함")
    Private ReadOnly FNC_명함수 As String = HiddenRuntime.eaFkVdCf4("FNC_명함수")
    Private ReadOnly FNC_사원 As String = HiddenRuntime.eaFkVdCf4("FNC_사원")
    Private ReadOnly FNC_사원수 As String = HiddenRuntime.eaFkVdCf4("FNC_사원수")
    Private ReadOnly FNC_상품 As String = HiddenRuntime.eaFkVdCf4("FNC_상품")
    Private ReadOnly FNC_상품수 As String = HiddenRuntime.eaFkVdCf4("FNC_상품수")
    Private ReadOnly FNC_상품찾기 As String = HiddenRuntime.eaFkVdCf4("FNC_상품찾기")
    Private ReadOnly FNC_재고사용 As String = HiddenRuntime.eaFkVdCf4("FNC_재고사용")
    Private ReadOnly FNC_전표목록모드 As String = HiddenRuntime.eaFkVdCf4("FNC_전표목록모드")
    Private ReadOnly TRUE_VALUE As String = HiddenRuntime.eaFkVdCf4("TRUE_VALUE")
    Private ReadOnly 프로그램설정버전 As String = HiddenRuntime.eaFkVdCf4("프로그램설정버전")

    ' The account-state threshold ZipFind compares the 상태 column with; its value is hidden too.
    Private NotInheritable Class BANGSU
        ''' <summary>
        ''' The value is set once, before first use. Val reads only the leading number of the
        ''' returned text, so "3x" gives 3 and text with no number gives 0. CInt then rounds any
        ''' fraction half to even, so 2.5 becomes 2.
        ''' </summary>
        Public Shared ReadOnly 미거래 As Integer = CInt(Val(HiddenRuntime.eaFkVdCf4("BANGSU.미거래")))
    End Class
End Module
