' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk특수업종
    ''' <summary>
    ''' Each Shared ReadOnly field here is set once, in declaration order, when the class's shared
    ''' members are first initialized, by calling HiddenRuntime.eaFkVdCf4 with the field's own name
    ''' as text; the values never change after that.
    ''' </summary>
    Private Shared ReadOnly 구분및코드입력 As String = HiddenRuntime.eaFkVdCf4("구분및코드입력")
    Private Shared ReadOnly 옵션_업종기간끝 As String = HiddenRuntime.eaFkVdCf4("옵션_업종기간끝")
    Private Shared ReadOnly 옵션_수정 As String = HiddenRuntime.eaFkVdCf4("옵션_수정")
    Private Shared ReadOnly 옵션_업종등록 As String = HiddenRuntime.eaFkVdCf4("옵션_업종등록")
    Private Shared ReadOnly 옵션_업종세부쿼리 As String = HiddenRuntime.eaFkVdCf4("옵션_업종세부쿼리")
    Private Shared ReadOnly OP_내용 As String = HiddenRuntime.eaFkVdCf4("OP_내용")
    Private Shared ReadOnly 상사시간 As String = HiddenRuntime.eaFkVdCf4("상사시간")
    Private Shared ReadOnly 옵션_업종수정 As String = HiddenRuntime.eaFkVdCf4("옵션_업종수정")
    ''' <summary>
    ''' Reordering these lines changes only the order in which the initializer calls run, not which
    ''' name each field is given.
    ''' </summary>
    Private Shared ReadOnly OP_구분 As String = HiddenRuntime.eaFkVdCf4("OP_구분")
    Private Shared ReadOnly OP_분류 As String = HiddenRuntime.eaFkVdCf4("OP_분류")
    Private Shared ReadOnly OP_생성일자 As String = HiddenRuntime.eaFkVdCf4("OP_생성일자")
    Private Shared ReadOnly OP_삭제일자 As String = HiddenRuntime.eaFkVdCf4("OP_삭제일자")
    Private Shared ReadOnly OP_색인 As String = HiddenRuntime.eaFkVdCf4("OP_색인")
    Private Shared ReadOnly OP_거래처코드 As String = HiddenRuntime.eaFkVdCf4("OP_거래처코드")
    Private Shared ReadOnly OP_기본보증금 As String = HiddenRuntime.eaFkVdCf4("OP_기본보증금")
    Private Shared ReadOnly OP_기본반환금 As String = HiddenRuntime.eaFkVdCf4("OP_기본반환금")
    Private Shared ReadOnly OP_기본금 As String = HiddenRuntime.eaFkVdCf4("OP_기본금")
    Private Shared ReadOnly OP_LINK년월 As String = HiddenRuntime.eaFkVdCf4("OP_LINK년월")
    Private Shared ReadOnly OP_LINK사번 As String = HiddenRuntime.eaFkVdCf4("OP_LINK사번")
    Private Shared ReadOnly OP_LINK번호 As String = HiddenRuntime.eaFkVdCf4("OP_LINK번호")
    Private Shared ReadOnly OP_LINK순번 As String = HiddenRuntime.eaFkVdCf4("OP_LINK순번")
    Private Shared ReadOnly OP_갱신년월 As String = HiddenRuntime.eaFkVdCf4("OP_갱신년월")
    Private Shared ReadOnly OP_갱신사번 As String = HiddenRuntime.eaFkVdCf4("OP_갱신사번")
    Private Shared ReadOnly OP_갱신일시 As String = HiddenRuntime.eaFkVdCf4("OP_갱신일시")
    Private Shared ReadOnly OP_생성년월 As String = HiddenRuntime.eaFkVdCf4("OP_생성년월")
    Private Shared ReadOnly OP_생성사번 As String = HiddenRuntime.eaFkVdCf4("OP_생성사번")
    Private Shared ReadOnly OP_삭제년월 As String = HiddenRuntime.eaFkVdCf4("OP_삭제년월")
    ''' <summary>
    ''' If any one of these calls throws, the whole shared initialization fails and the class raises
    ''' TypeInitializationException on every later use, not just for that field.
    ''' </summary>
    Private Shared ReadOnly 옵션_서비스기간 As String = HiddenRuntime.eaFkVdCf4("옵션_서비스기간")
    Private Shared ReadOnly OP_삭제사번 As String = HiddenRuntime.eaFkVdCf4("OP_삭제사번")
    Private Shared ReadOnly OP_삭제일시 As String = HiddenRuntime.eaFkVdCf4("OP_삭제일시")
    Private Shared ReadOnly OP_완료 As String = HiddenRuntime.eaFkVdCf4("OP_완료")
    Private Shared ReadOnly OP_요일 As String = HiddenRuntime.eaFkVdCf4("OP_요일")
    Private Shared ReadOnly OP_제목 As String = HiddenRuntime.eaFkVdCf4("OP_제목")
    Private Shared ReadOnly OP_메모 As String = HiddenRuntime.eaFkVdCf4("OP_메모")
    Private Shared ReadOnly 옵션_업종메모 As String = HiddenRuntime.eaFkVdCf4("옵션_업종메모")
    Private Shared ReadOnly OP_비고1 As String = HiddenRuntime.eaFkVdCf4("OP_비고1")
    Private Shared ReadOnly OP_비고2 As String = HiddenRuntime.eaFkVdCf4("OP_비고2")
    Private Shared ReadOnly OP_비고3 As String = HiddenRuntime.eaFkVdCf4("OP_비고3")
    Private Shared ReadOnly OP_확인 As String = HiddenRuntime.eaFkVdCf4("OP_확인")
    Private Shared ReadOnly 옵션_업종확인 As String = HiddenRuntime.eaFkVdCf4("옵션_업종확인")
    ''' <summary>
    ''' jsd reads this value and puts it in front of the row count when it sets the window title, so
    ''' whatever eaFkVdCf4 returns for it is what the caption shows.
    ''' </summary>
    Private Shared ReadOnly form_명칭 As String = HiddenRuntime.eaFkVdCf4("form_명칭")
    ''' <summary>
    ''' The text of a message name; the names above already come from the runtime, so it is handed on as it is.
    ''' </summary>
    Private Shared Function C(ByVal p As String) As String
        ' C returns its argument unchanged, so C(x) and x can be swapped anywhere in the class;
        ' Nothing in gives Nothing out.
        Return p
    End Function
End Class
