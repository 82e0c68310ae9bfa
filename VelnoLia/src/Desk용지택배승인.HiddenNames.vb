' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk용지택배승인
    ' The order-date prefix that marks a row's kind.
    Private Shared ReadOnly DDS As String = HiddenRuntime.eaFkVdCf4("DDS")
    ' Table (t) and column (c...) names of the web database, held as hidden text.
    Private NotInheritable Class 배
        ''' <summary>
        ''' Each field below is filled once by a call to eaFkVdCf4 when this nested class is first
        ''' touched, in declaration order, and is read-only afterwards. If any call throws, the
        ''' class fails to initialise, and every later read of any of its fields throws as well.
        ''' </summary>
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("배.c고객번호")
        Public Shared ReadOnly c로그인ID As String = HiddenRuntime.eaFkVdCf4("배.c로그인ID")
        Public Shared ReadOnly c발송방법 As String = HiddenRuntime.eaFkVdCf4("배.c발송방법")
        Public Shared ReadOnly c발송요청일 As String = HiddenRuntime.eaFkVdCf4("배.c발송요청일")
        Public Shared ReadOnly c발송확인 As String = HiddenRuntime.eaFkVdCf4("배.c발송확인")
        Public Shared ReadOnly c속달번호 As String = HiddenRuntime.eaFkVdCf4("배.c속달번호")
        Public Shared ReadOnly c우편번호 As String = HiddenRuntime.eaFkVdCf4("배.c우편번호")
        ''' <summary>
        ''' The key is a literal made of the nested class name, a dot and the field name, so
        ''' renaming a field does not change what it looks up unless the literal is edited with it.
        ''' </summary>
        Public Shared ReadOnly c주문번호 As String = HiddenRuntime.eaFkVdCf4("배.c주문번호")
        Public Shared ReadOnly c주소 As String = HiddenRuntime.eaFkVdCf4("배.c주소")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("배.t")
    End Class
    Private NotInheritable Class 懸
        ''' <summary>
        ''' c고객번호 and c주문번호 recur in several of these classes, but each key carries its own class
        ''' prefix, so each is a separate lookup and the returned texts need not be equal.
        ''' </summary>
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("懸.c고객번호")
        Public Shared ReadOnly c입력일 As String = HiddenRuntime.eaFkVdCf4("懸.c입력일")
        Public Shared ReadOnly c주문번호 As String = HiddenRuntime.eaFkVdCf4("懸.c주문번호")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("懸.t")
    End Class
    Private NotInheritable Class 顧
        Public Shared ReadOnly c고객명 As String = HiddenRuntime.eaFkVdCf4("顧.c고객명")
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("顧.c고객번호")
        Public Shared ReadOnly c고객번호세미나 As String = HiddenRuntime.eaFkVdCf4("顧.c고객번호세미나")
        Public Shared ReadOnly c메모 As String = HiddenRuntime.eaFkVdCf4("顧.c메모")
        Public Shared ReadOnly c수신자명 As String = HiddenRuntime.eaFkVdCf4("顧.c수신자명")
        ''' <summary>
        ''' c수신자명 and c수신자명2 use two distinct keys and yield two separate strings.
        ''' </summary>
        Public Shared ReadOnly c수신자명2 As String = HiddenRuntime.eaFkVdCf4("顧.c수신자명2")
        Public Shared ReadOnly c수취인명동명이인 As String = HiddenRuntime.eaFkVdCf4("顧.c수취인명동명이인")
        Public Shared ReadOnly c우편번호 As String = HiddenRuntime.eaFkVdCf4("顧.c우편번호")
        Public Shared ReadOnly c주소 As String = HiddenRuntime.eaFkVdCf4("顧.c주소")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("顧.t")
    End Class
    ''' <summary>
    ''' Nothing here is resolved until a field of this class is first read, so a class that is never
    ''' touched never calls the runtime.
    ''' </summary>
    Private NotInheritable Class 排
        Public Shared ReadOnly c반품 As String = HiddenRuntime.eaFkVdCf4("排.c반품")
        Public Shared ReadOnly c배송ID As String = HiddenRuntime.eaFkVdCf4("排.c배송ID")
        Public Shared ReadOnly c분류 As String = HiddenRuntime.eaFkVdCf4("排.c분류")
        Public Shared ReadOnly c상태 As String = HiddenRuntime.eaFkVdCf4("排.c상태")
        Public Shared ReadOnly c송장번호 As String = HiddenRuntime.eaFkVdCf4("排.c송장번호")
        Public Shared ReadOnly c주문번호 As String = HiddenRuntime.eaFkVdCf4("排.c주문번호")
        Public Shared ReadOnly c출고I As String = HiddenRuntime.eaFkVdCf4("排.c출고I")
        Public Shared ReadOnly c출고일 As String = HiddenRuntime.eaFkVdCf4("排.c출고일")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("排.t")
    End Class
    ''' <summary>
    ''' t is declared last here as in the other classes, but each initializer stands alone, so
    ''' reordering the fields changes only the order of the runtime calls.
    ''' </summary>
    Private NotInheritable Class F
        Public Shared ReadOnly c고객명 As String = HiddenRuntime.eaFkVdCf4("F.c고객명")
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("F.c고객번호")
        Public Shared ReadOnly c기타전화번호 As String = HiddenRuntime.eaFkVdCf4("F.c기타전화번호")
        Public Shared ReadOnly c배송메모 As String = HiddenRuntime.eaFkVdCf4("F.c배송메모")
        Public Shared ReadOnly c법인명괄호 As String = HiddenRuntime.eaFkVdCf4("F.c법인명괄호")
        Public Shared ReadOnly c전화번호 As String = HiddenRuntime.eaFkVdCf4("F.c전화번호")
        Public Shared ReadOnly c핸드폰 As String = HiddenRuntime.eaFkVdCf4("F.c핸드폰")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("F.t")
    End Class
    ''' <summary>
    ''' FX holds the widest set, nine column names plus t, each fetched independently on the class's
    ''' first use.
    ''' </summary>
    Private NotInheritable Class FX
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("FX.c고객번호")
        Public Shared ReadOnly c배E As String = HiddenRuntime.eaFkVdCf4("FX.c배E")
        Public Shared ReadOnly c배I As String = HiddenRuntime.eaFkVdCf4("FX.c배I")
        Public Shared ReadOnly c서버SS As String = HiddenRuntime.eaFkVdCf4("FX.c서버SS")
        Public Shared ReadOnly c시작E As String = HiddenRuntime.eaFkVdCf4("FX.c시작E")
        Public Shared ReadOnly c시작I As String = HiddenRuntime.eaFkVdCf4("FX.c시작I")
        Public Shared ReadOnly c청구E As String = HiddenRuntime.eaFkVdCf4("FX.c청구E")
        Public Shared ReadOnly c청구I As String = HiddenRuntime.eaFkVdCf4("FX.c청구I")
        Public Shared ReadOnly c출고E As String = HiddenRuntime.eaFkVdCf4("FX.c출고E")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("FX.t")
    End Class
    ''' <summary>
    ''' The keys in this class use the full nested class name 顧서프목록 as their prefix, not the 顧
    ''' prefix of the class above, so the two classes never share a key.
    ''' </summary>
    Private NotInheritable Class 顧서프목록
        Public Shared ReadOnly c고객번호 As String = HiddenRuntime.eaFkVdCf4("顧서프목록.c고객번호")
        Public Shared ReadOnly c주문번호 As String = HiddenRuntime.eaFkVdCf4("顧서프목록.c주문번호")
        Public Shared ReadOnly c처방유형 As String = HiddenRuntime.eaFkVdCf4("顧서프목록.c처방유형")
        Public Shared ReadOnly t As String = HiddenRuntime.eaFkVdCf4("顧서프목록.t")
    End Class
End Class
