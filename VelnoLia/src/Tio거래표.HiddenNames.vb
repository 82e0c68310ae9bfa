' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Tio거래표
    ''' <summary>
    ''' Each field of 縮 is filled once, when the class is first used, by passing
    ''' HiddenRuntime.eaFkVdCf4 a key made of the class name, a dot and the field name; the result
    ''' is kept as a read-only string shared by every Tio거래표 instance.
    ''' </summary>
    Private NotInheritable Class 縮
        ''' <summary>
        ''' The key is a separate literal, not taken from the field name, so renaming a field leaves
        ''' its lookup unchanged, and a field whose key text differs from its own name would still
        ''' compile.
        ''' </summary>
        Public Shared ReadOnly DEFAULTS_복수공급자 As String = HiddenRuntime.eaFkVdCf4("縮.DEFAULTS_복수공급자")
        Public Shared ReadOnly SMS월말마감강제실행타입 As String = HiddenRuntime.eaFkVdCf4("縮.SMS월말마감강제실행타입")
        Public Shared ReadOnly w13_15광고인쇄 As String = HiddenRuntime.eaFkVdCf4("縮.w13_15광고인쇄")
        Public Shared ReadOnly w13_2회반복 As String = HiddenRuntime.eaFkVdCf4("縮.w13_2회반복")
        ''' <summary>
        ''' w13_opt1 through w13_opt9 repeat one pattern, with one key per option number, so adding
        ''' an option means adding both a field and a matching key.
        ''' </summary>
        Public Shared ReadOnly w13_opt1 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt1")
        Public Shared ReadOnly w13_opt2 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt2")
        Public Shared ReadOnly w13_opt3 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt3")
        Public Shared ReadOnly w13_opt4 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt4")
        Public Shared ReadOnly w13_opt5 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt5")
        Public Shared ReadOnly w13_opt6 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt6")
        Public Shared ReadOnly w13_opt7 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt7")
        Public Shared ReadOnly w13_opt8 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt8")
        Public Shared ReadOnly w13_opt9 As String = HiddenRuntime.eaFkVdCf4("縮.w13_opt9")
        Public Shared ReadOnly w13_도트1회 As String = HiddenRuntime.eaFkVdCf4("縮.w13_도트1회")
        Public Shared ReadOnly 거래표_양식지 As String = HiddenRuntime.eaFkVdCf4("縮.거래표_양식지")
        Public Shared ReadOnly 거래표_품목란2줄 As String = HiddenRuntime.eaFkVdCf4("縮.거래표_품목란2줄")
        Public Shared ReadOnly 거래표날짜형식 As String = HiddenRuntime.eaFkVdCf4("縮.거래표날짜형식")
        Public Shared ReadOnly 거래표품목정렬옵션 As String = HiddenRuntime.eaFkVdCf4("縮.거래표품목정렬옵션")
        Public Shared ReadOnly 광고문자열1 As String = HiddenRuntime.eaFkVdCf4("縮.광고문자열1")
        Public Shared ReadOnly 광고문자열2 As String = HiddenRuntime.eaFkVdCf4("縮.광고문자열2")
        Public Shared ReadOnly 광고문자열3 As String = HiddenRuntime.eaFkVdCf4("縮.광고문자열3")
        Public Shared ReadOnly 바코드란_설정 As String = HiddenRuntime.eaFkVdCf4("縮.바코드란_설정")
        Public Shared ReadOnly 적요세액란인쇄 As String = HiddenRuntime.eaFkVdCf4("縮.적요세액란인쇄")
        Public Shared ReadOnly 전표번호스프레드구성 As String = HiddenRuntime.eaFkVdCf4("縮.전표번호스프레드구성")
        Public Shared ReadOnly 주문메일전송구분 As String = HiddenRuntime.eaFkVdCf4("縮.주문메일전송구분")
        Public Shared ReadOnly 주문팩스전송구분 As String = HiddenRuntime.eaFkVdCf4("縮.주문팩스전송구분")
        Public Shared ReadOnly 출하팩스전송구분 As String = HiddenRuntime.eaFkVdCf4("縮.출하팩스전송구분")
        Public Shared ReadOnly 품목합산인쇄여부 As String = HiddenRuntime.eaFkVdCf4("縮.품목합산인쇄여부")
    End Class
    ''' <summary>
    ''' 業 and 업 are distinct classes with different key prefixes even though the names look alike;
    ''' each one initializes on its own first use, apart from 縮.
    ''' </summary>
    Private NotInheritable Class 業
        Public Shared ReadOnly 거래명세서광고 As String = HiddenRuntime.eaFkVdCf4("業.거래명세서광고")
        Public Shared ReadOnly 출하 As String = HiddenRuntime.eaFkVdCf4("業.출하")
    End Class
    Private NotInheritable Class 업
        Public Shared ReadOnly 주문통계 As String = HiddenRuntime.eaFkVdCf4("업.주문통계")
        Public Shared ReadOnly 출하거래명세표날짜란변경 As String = HiddenRuntime.eaFkVdCf4("업.출하거래명세표날짜란변경")
        Public Shared ReadOnly 출하거래명세표품목란변경 As String = HiddenRuntime.eaFkVdCf4("업.출하거래명세표품목란변경")
    End Class
    ''' <summary>
    ''' EPFAXCMD sits directly on Tio거래표 rather than in a nested class, so its key has no prefix and
    ''' it is read when Tio거래표's own shared fields are initialized.
    ''' </summary>
    Private Shared ReadOnly EPFAXCMD As String = HiddenRuntime.eaFkVdCf4("EPFAXCMD")
End Class
