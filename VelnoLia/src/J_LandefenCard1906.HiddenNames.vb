' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class J_LandefenCard1906
    Private Shared Function eng(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function J_fnc_pmh(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private NotInheritable Class encr
        Public Shared Function L(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function G(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    Private Shared Function en(ByVal key As String) As Boolean
        Return HiddenRuntime.e6EgGHlmH(key)
    End Function
    ' Column and parameter names of the card tables, held as hidden text.
    Private NotInheritable Class mi
        Public Shared ReadOnly cd결제주기 As String = HiddenRuntime.eaFkVdCf4("mi.cd결제주기")
        Public Shared ReadOnly cd계좌번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd계좌번호")
        Public Shared ReadOnly cd구분 As String = HiddenRuntime.eaFkVdCf4("mi.cd구분")
        Public Shared ReadOnly cd뒷계좌번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd뒷계좌번호")
        Public Shared ReadOnly cd매입율 As String = HiddenRuntime.eaFkVdCf4("mi.cd매입율")
        Public Shared ReadOnly cd사업자번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd사업자번호")
        Public Shared ReadOnly cd연회비 As String = HiddenRuntime.eaFkVdCf4("mi.cd연회비")
        Public Shared ReadOnly cd예금주 As String = HiddenRuntime.eaFkVdCf4("mi.cd예금주")
        Public Shared ReadOnly cd우편번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd우편번호")
        Public Shared ReadOnly cd은행 As String = HiddenRuntime.eaFkVdCf4("mi.cd은행")
        Public Shared ReadOnly cd이메일 As String = HiddenRuntime.eaFkVdCf4("mi.cd이메일")
        Public Shared ReadOnly cd입금내역 As String = HiddenRuntime.eaFkVdCf4("mi.cd입금내역")
        Public Shared ReadOnly cd전가맹점번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd전가맹점번호")
        Public Shared ReadOnly cd전화번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd전화번호")
        Public Shared ReadOnly cd정산내역 As String = HiddenRuntime.eaFkVdCf4("mi.cd정산내역")
        Public Shared ReadOnly cd주소 As String = HiddenRuntime.eaFkVdCf4("mi.cd주소")
        Public Shared ReadOnly cd카드코드 As String = HiddenRuntime.eaFkVdCf4("mi.cd카드코드")
        Public Shared ReadOnly cd포인트적립율 As String = HiddenRuntime.eaFkVdCf4("mi.cd포인트적립율")
        Public Shared ReadOnly cd휴대폰번호 As String = HiddenRuntime.eaFkVdCf4("mi.cd휴대폰번호")
        Public Shared ReadOnly svr가맹점URL1 As String = HiddenRuntime.eaFkVdCf4("mi.svr가맹점URL1")
        Public Shared ReadOnly svr가맹점URL2 As String = HiddenRuntime.eaFkVdCf4("mi.svr가맹점URL2")
        Public Shared ReadOnly svr거래처명 As String = HiddenRuntime.eaFkVdCf4("mi.svr거래처명")
        Public Shared ReadOnly svr거래처코드 As String = HiddenRuntime.eaFkVdCf4("mi.svr거래처코드")
        Public Shared ReadOnly svr결제야중주말 As String = HiddenRuntime.eaFkVdCf4("mi.svr결제야중주말")
        Public Shared ReadOnly svr결제연체일 As String = HiddenRuntime.eaFkVdCf4("mi.svr결제연체일")
        Public Shared ReadOnly svr결제주기 As String = HiddenRuntime.eaFkVdCf4("mi.svr결제주기")
        Public Shared ReadOnly svr계좌번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr계좌번호")
        Public Shared ReadOnly svr구분 As String = HiddenRuntime.eaFkVdCf4("mi.svr구분")
        Public Shared ReadOnly svr기존사용금액 As String = HiddenRuntime.eaFkVdCf4("mi.svr기존사용금액")
        Public Shared ReadOnly svr기초여신E As String = HiddenRuntime.eaFkVdCf4("mi.svr기초여신E")
        Public Shared ReadOnly svr기초예금E As String = HiddenRuntime.eaFkVdCf4("mi.svr기초예금E")
        Public Shared ReadOnly svr다음달대금결제액 As String = HiddenRuntime.eaFkVdCf4("mi.svr다음달대금결제액")
        Public Shared ReadOnly svr뒷계좌번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr뒷계좌번호")
        Public Shared ReadOnly svr매입율 As String = HiddenRuntime.eaFkVdCf4("mi.svr매입율")
        Public Shared ReadOnly svr사업자번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr사업자번호")
        Public Shared ReadOnly svr사용가능한도 As String = HiddenRuntime.eaFkVdCf4("mi.svr사용가능한도")
        Public Shared ReadOnly svr사용여부 As String = HiddenRuntime.eaFkVdCf4("mi.svr사용여부")
        Public Shared ReadOnly svr사용잔여한도 As String = HiddenRuntime.eaFkVdCf4("mi.svr사용잔여한도")
        Public Shared ReadOnly svr수수료율 As String = HiddenRuntime.eaFkVdCf4("mi.svr수수료율")
        Public Shared ReadOnly svr연회비 As String = HiddenRuntime.eaFkVdCf4("mi.svr연회비")
        Public Shared ReadOnly svr예금주 As String = HiddenRuntime.eaFkVdCf4("mi.svr예금주")
        Public Shared ReadOnly svr우편번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr우편번호")
        Public Shared ReadOnly svr은행명 As String = HiddenRuntime.eaFkVdCf4("mi.svr은행명")
        Public Shared ReadOnly svr이메일 As String = HiddenRuntime.eaFkVdCf4("mi.svr이메일")
        Public Shared ReadOnly svr이번달누적금액 As String = HiddenRuntime.eaFkVdCf4("mi.svr이번달누적금액")
        Public Shared ReadOnly svr입금내역 As String = HiddenRuntime.eaFkVdCf4("mi.svr입금내역")
        Public Shared ReadOnly svr전가맹점번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr전가맹점번호")
        Public Shared ReadOnly svr전화번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr전화번호")
        Public Shared ReadOnly svr정산내역 As String = HiddenRuntime.eaFkVdCf4("mi.svr정산내역")
        Public Shared ReadOnly svr주소 As String = HiddenRuntime.eaFkVdCf4("mi.svr주소")
        Public Shared ReadOnly svr카드번호시작범위 As String = HiddenRuntime.eaFkVdCf4("mi.svr카드번호시작범위")
        Public Shared ReadOnly svr카드번호종료범위 As String = HiddenRuntime.eaFkVdCf4("mi.svr카드번호종료범위")
        Public Shared ReadOnly svr카드코드 As String = HiddenRuntime.eaFkVdCf4("mi.svr카드코드")
        Public Shared ReadOnly svr포인트적립율 As String = HiddenRuntime.eaFkVdCf4("mi.svr포인트적립율")
        Public Shared ReadOnly svr휴대폰번호 As String = HiddenRuntime.eaFkVdCf4("mi.svr휴대폰번호")
    End Class
    ' Column names of the card-matching grid, and the colour of the input cells.
    Private Shared ReadOnly C_INPUT_COLOR As String = HiddenRuntime.eaFkVdCf4("C_INPUT_COLOR")
    Private Shared ReadOnly Col_C As String = HiddenRuntime.eaFkVdCf4("Col_C")
    Private Shared ReadOnly Col_거래처 As String = HiddenRuntime.eaFkVdCf4("Col_거래처")
    Private Shared ReadOnly Col_매칭구분 As String = HiddenRuntime.eaFkVdCf4("Col_매칭구분")
    Private Shared ReadOnly Col_전표번호 As String = HiddenRuntime.eaFkVdCf4("Col_전표번호")
    Private Shared ReadOnly Col_책임부서 As String = HiddenRuntime.eaFkVdCf4("Col_책임부서")
    ' Separators of the helper's argument line, and the settings key of the saved card-name choice.
    Private Shared ReadOnly x9 As String = HiddenRuntime.eaFkVdCf4("x9")
    Private Shared ReadOnly x24 As String = HiddenRuntime.eaFkVdCf4("x24")
    Private Shared ReadOnly zqr As String = HiddenRuntime.eaFkVdCf4("zqr")
    Private Shared ReadOnly zqq As String = HiddenRuntime.eaFkVdCf4("zqq")
End Class
