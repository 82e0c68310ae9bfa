' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class frmPRINT
    ''' <summary>
    ''' Each field below is set once, when the class's shared fields are first initialized, from
    ''' what HiddenRuntime.eaFkVdCf4 returns for a key spelled like the field's own name. Being
    ''' Shared ReadOnly, the value is the same for every form instance and cannot be reassigned
    ''' afterwards.
    ''' </summary>
    Private Shared ReadOnly L10 As String = HiddenRuntime.eaFkVdCf4("L10")
    Private Shared ReadOnly L100 As String = HiddenRuntime.eaFkVdCf4("L100")
    Private Shared ReadOnly L110 As String = HiddenRuntime.eaFkVdCf4("L110")
    Private Shared ReadOnly L120 As String = HiddenRuntime.eaFkVdCf4("L120")
    Private Shared ReadOnly L130 As String = HiddenRuntime.eaFkVdCf4("L130")
    Private Shared ReadOnly L140 As String = HiddenRuntime.eaFkVdCf4("L140")
    Private Shared ReadOnly L150 As String = HiddenRuntime.eaFkVdCf4("L150")
    Private Shared ReadOnly L160 As String = HiddenRuntime.eaFkVdCf4("L160")
    Private Shared ReadOnly L170 As String = HiddenRuntime.eaFkVdCf4("L170")
    Private Shared ReadOnly L180 As String = HiddenRuntime.eaFkVdCf4("L180")
    Private Shared ReadOnly L190 As String = HiddenRuntime.eaFkVdCf4("L190")
    Private Shared ReadOnly L20 As String = HiddenRuntime.eaFkVdCf4("L20")
    Private Shared ReadOnly L200 As String = HiddenRuntime.eaFkVdCf4("L200")
    Private Shared ReadOnly L210 As String = HiddenRuntime.eaFkVdCf4("L210")
    Private Shared ReadOnly L220 As String = HiddenRuntime.eaFkVdCf4("L220")
    Private Shared ReadOnly L30 As String = HiddenRuntime.eaFkVdCf4("L30")
    Private Shared ReadOnly L40 As String = HiddenRuntime.eaFkVdCf4("L40")
    Private Shared ReadOnly L50 As String = HiddenRuntime.eaFkVdCf4("L50")
    Private Shared ReadOnly L60 As String = HiddenRuntime.eaFkVdCf4("L60")
    Private Shared ReadOnly L70 As String = HiddenRuntime.eaFkVdCf4("L70")
    Private Shared ReadOnly L90 As String = HiddenRuntime.eaFkVdCf4("L90")
    Private Shared ReadOnly PG인쇄환경 As String = HiddenRuntime.eaFkVdCf4("PG인쇄환경")
    Private Shared ReadOnly 원본여백TOP As String = HiddenRuntime.eaFkVdCf4("원본여백TOP")
    Private Shared ReadOnly 원본여백LEFT As String = HiddenRuntime.eaFkVdCf4("원본여백LEFT")
    Private Shared ReadOnly 원본여백RIGHT As String = HiddenRuntime.eaFkVdCf4("원본여백RIGHT")
    Private Shared ReadOnly 기타환경 As String = HiddenRuntime.eaFkVdCf4("기타환경")
    Private Shared ReadOnly 프린트출력허용여부 As String = HiddenRuntime.eaFkVdCf4("프린트출력허용여부")
    Private Shared ReadOnly 관리자 As String = HiddenRuntime.eaFkVdCf4("관리자")
    Private Shared ReadOnly CF_BASIS As String = HiddenRuntime.eaFkVdCf4("CF_BASIS")
    Private Shared ReadOnly XLS04 As String = HiddenRuntime.eaFkVdCf4("XLS04")
    ''' <summary>
    ''' CfgData holds the two setting keys that the handlers pass to util.cfg. frmPRINT인쇄포맷 stores
    ''' the enPrintType number of the checked output-format item as a string. frmPRINT강제선긋기 stores
    ''' "5" when gridline printing is switched on and "0" when it is switched off.
    ''' </summary>
    Private NotInheritable Class CfgData
        ''' <summary>
        ''' The keys in this nested class carry the "CfgData." prefix, unlike those of the
        ''' form-level fields above. The prefix keeps them apart from any form-level key of the same
        ''' name.
        ''' </summary>
        Public Shared ReadOnly frmPRINT강제선긋기 As String = HiddenRuntime.eaFkVdCf4("CfgData.frmPRINT강제선긋기")
        Public Shared ReadOnly frmPRINT인쇄포맷 As String = HiddenRuntime.eaFkVdCf4("CfgData.frmPRINT인쇄포맷")
    End Class
End Class
