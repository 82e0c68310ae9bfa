' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class XVAT
    ''' <summary>
    ''' Column names of the invoice sheets (hidden strings).
    ''' </summary>
    Private NotInheritable Class col
        Public Shared ReadOnly 일자 As String = HiddenRuntime.eaFkVdCf4("col.일자")
        Public Shared ReadOnly 작지번호 As String = HiddenRuntime.eaFkVdCf4("col.작지번호")
        Public Shared ReadOnly 전자_SEQ As String = HiddenRuntime.eaFkVdCf4("col.전자_SEQ")
        Public Shared ReadOnly 전자_TYPE As String = HiddenRuntime.eaFkVdCf4("col.전자_TYPE")
        Public Shared ReadOnly 전자_구분 As String = HiddenRuntime.eaFkVdCf4("col.전자_구분")
        Public Shared ReadOnly 전자_반려메시지 As String = HiddenRuntime.eaFkVdCf4("col.전자_반려메시지")
        Public Shared ReadOnly 전자_반려에러 As String = HiddenRuntime.eaFkVdCf4("col.전자_반려에러")
        Public Shared ReadOnly 전자_상태 As String = HiddenRuntime.eaFkVdCf4("col.전자_상태")
        Public Shared ReadOnly 전자_에러 As String = HiddenRuntime.eaFkVdCf4("col.전자_에러")
        Public Shared ReadOnly 전자_추가메세지 As String = HiddenRuntime.eaFkVdCf4("col.전자_추가메세지")
        Public Shared ReadOnly 전자_확인번호 As String = HiddenRuntime.eaFkVdCf4("col.전자_확인번호")
    End Class
    ''' <summary>
    ''' Compared texts: editor type name, e-invoice states (hidden strings).
    ''' </summary>
    Private NotInheritable Class cs
        Public Shared ReadOnly 텍스트박스 As String = HiddenRuntime.eaFkVdCf4("cs.텍스트박스")
        Public Shared ReadOnly 국세청반려 As String = HiddenRuntime.eaFkVdCf4("cs.국세청반려")
    End Class
    ''' <summary>
    ''' Table names (hidden strings).
    ''' </summary>
    Private NotInheritable Class nt
        Public Shared ReadOnly 작업지시 As String = HiddenRuntime.eaFkVdCf4("nt.작업지시")
    End Class
    Private ReadOnly RUN_MODE As String = HiddenRuntime.eaFkVdCf4("RUN_MODE")
    Private ReadOnly NN As String = HiddenRuntime.eaFkVdCf4("NN")
    Private ReadOnly PB235 As String = HiddenRuntime.eaFkVdCf4("PB235")
    Private ReadOnly avit As String = HiddenRuntime.eaFkVdCf4("avit")
End Class
