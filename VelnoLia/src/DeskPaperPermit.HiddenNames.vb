' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskPaperPermit
    ''' <summary>
    ''' Each field is set once, when fld is first used, from the HiddenRuntime call on its own key.
    ''' Save.vb uses one value both to find a grid column through f.pos and to name a column of the
    ''' tb_DeskPaperPermit_SJ row it writes, so each value has to fit both places.
    ''' </summary>
    Private NotInheritable Class fld
        ''' <summary>
        ''' F승인완료 writes back only rows whose 입력구분 cell reads "1". F유효행 and F유효행소장님 skip rows whose
        ''' 입력구분 text starts with "구분 : ".
        ''' </summary>
        Public Shared ReadOnly 입력구분 As String = HiddenRuntime.eaFkVdCf4("fld.입력구분")
        Public Shared ReadOnly 접수번호 As String = HiddenRuntime.eaFkVdCf4("fld.접수번호")
        Public Shared ReadOnly 승인상태 As String = HiddenRuntime.eaFkVdCf4("fld.승인상태")
        Public Shared ReadOnly 승인일 As String = HiddenRuntime.eaFkVdCf4("fld.승인일")
        Public Shared ReadOnly 상품구분 As String = HiddenRuntime.eaFkVdCf4("fld.상품구분")
        Public Shared ReadOnly 제품명 As String = HiddenRuntime.eaFkVdCf4("fld.제품명")
        Public Shared ReadOnly 모델명 As String = HiddenRuntime.eaFkVdCf4("fld.모델명")
        Public Shared ReadOnly 제조사 As String = HiddenRuntime.eaFkVdCf4("fld.제조사")
        Public Shared ReadOnly 거래처ID As String = HiddenRuntime.eaFkVdCf4("fld.거래처ID")
        Public Shared ReadOnly 회사명 As String = HiddenRuntime.eaFkVdCf4("fld.회사명")
        Public Shared ReadOnly 담당자명 As String = HiddenRuntime.eaFkVdCf4("fld.담당자명")
        Public Shared ReadOnly 규격 As String = HiddenRuntime.eaFkVdCf4("fld.규격")
        Public Shared ReadOnly 전화번호 As String = HiddenRuntime.eaFkVdCf4("fld.전화번호")
        ''' <summary>
        ''' 주소 is the field the two row checks require to contain "(" before a row counts as valid.
        ''' </summary>
        Public Shared ReadOnly 주소 As String = HiddenRuntime.eaFkVdCf4("fld.주소")
        Public Shared ReadOnly 의뢰전화 As String = HiddenRuntime.eaFkVdCf4("fld.의뢰전화")
        Public Shared ReadOnly 의뢰서ID As String = HiddenRuntime.eaFkVdCf4("fld.의뢰서ID")
        Public Shared ReadOnly 단가 As String = HiddenRuntime.eaFkVdCf4("fld.단가")
        Public Shared ReadOnly 수정남녀 As String = HiddenRuntime.eaFkVdCf4("fld.수정남녀")
        Public Shared ReadOnly 입력 As String = HiddenRuntime.eaFkVdCf4("fld.입력")
        Public Shared ReadOnly 상품설명서 As String = HiddenRuntime.eaFkVdCf4("fld.상품설명서")
        ''' <summary>
        ''' F유효행 drops any row whose 전송대상 value is not False, while F유효행소장님 ignores this column.
        ''' </summary>
        Public Shared ReadOnly 전송대상 As String = HiddenRuntime.eaFkVdCf4("fld.전송대상")
    End Class
End Class
