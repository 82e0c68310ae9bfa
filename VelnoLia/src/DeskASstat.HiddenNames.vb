' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskASstat
    ''' <summary>
    ''' Like every field in this part, M, B and T are filled once, at shared initialization, with
    ''' the field's own name as the key passed to eaFkVdCf4.
    ''' </summary>
    Private Shared ReadOnly M As String = HiddenRuntime.eaFkVdCf4("M")
    Private Shared ReadOnly B As String = HiddenRuntime.eaFkVdCf4("B")
    Private Shared ReadOnly T As String = HiddenRuntime.eaFkVdCf4("T")
    ''' <summary>
    ''' The DEF fields keep the same rule. Renaming one leaves its literal key, and so its value,
    ''' unchanged, while editing the literal changes what is looked up.
    ''' </summary>
    Private Shared ReadOnly DEF보건소업무 As String = HiddenRuntime.eaFkVdCf4("DEF보건소업무")
    Private Shared ReadOnly DEF건강보험공단통보분 As String = HiddenRuntime.eaFkVdCf4("DEF건강보험공단통보분")
    Private Shared ReadOnly DEF부모화면 As String = HiddenRuntime.eaFkVdCf4("DEF부모화면")
    Private Shared ReadOnly DEF부모화면설정 As String = HiddenRuntime.eaFkVdCf4("DEF부모화면설정")
    Private Shared ReadOnly DEF의료보호통보분 As String = HiddenRuntime.eaFkVdCf4("DEF의료보호통보분")
    Private Shared ReadOnly DEF허가업무실적 As String = HiddenRuntime.eaFkVdCf4("DEF허가업무실적")
    Private Shared ReadOnly DEF허가업무실적디스크 As String = HiddenRuntime.eaFkVdCf4("DEF허가업무실적디스크")
    Private Shared ReadOnly DEF보건소업무디스크 As String = HiddenRuntime.eaFkVdCf4("DEF보건소업무디스크")
    Private Shared ReadOnly DEF보험자별통계 As String = HiddenRuntime.eaFkVdCf4("DEF보험자별통계")
    Private Shared ReadOnly DEF문자통계 As String = HiddenRuntime.eaFkVdCf4("DEF문자통계")
    Private Shared ReadOnly DEF문자전송디스크 As String = HiddenRuntime.eaFkVdCf4("DEF문자전송디스크")
    Private Shared ReadOnly DEF팩스통계 As String = HiddenRuntime.eaFkVdCf4("DEF팩스통계")
    Private Shared ReadOnly DEF팩스전송매수 As String = HiddenRuntime.eaFkVdCf4("DEF팩스전송매수")
    Private Shared ReadOnly DEF이메일통계 As String = HiddenRuntime.eaFkVdCf4("DEF이메일통계")
    Private Shared ReadOnly DEF이메일전송매수 As String = HiddenRuntime.eaFkVdCf4("DEF이메일전송매수")
    ''' <summary>
    ''' The list ends here. A field added to it takes the same form, with its name repeated as the
    ''' key string.
    ''' </summary>
    Private Shared ReadOnly DEF전자세금계산서전송 As String = HiddenRuntime.eaFkVdCf4("DEF전자세금계산서전송")
End Class
