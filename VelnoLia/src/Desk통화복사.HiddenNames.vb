' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk통화복사
    ''' <summary>
    ''' Each field from here through the last dr entry is Shared ReadOnly, so it is set once, during
    ''' the class's shared initialization, by HiddenRuntime.eaFkVdCf4 called with a key that repeats
    ''' the field's own name, prefix included. Renaming a field without also editing its key string
    ''' keeps the old lookup, and nothing here checks that the two agree.
    ''' </summary>
    Private Shared ReadOnly dr지원만춘 As String = HiddenRuntime.eaFkVdCf4("dr지원만춘")
    Private Shared ReadOnly dr소중현 As String = HiddenRuntime.eaFkVdCf4("dr소중현")
    Private Shared ReadOnly dr유입상 As String = HiddenRuntime.eaFkVdCf4("dr유입상")
    Private Shared ReadOnly dr주일선 As String = HiddenRuntime.eaFkVdCf4("dr주일선")
    Private Shared ReadOnly dr나태권 As String = HiddenRuntime.eaFkVdCf4("dr나태권")
    Private Shared ReadOnly dr조남례 As String = HiddenRuntime.eaFkVdCf4("dr조남례")
    Private Shared ReadOnly dr이완용 As String = HiddenRuntime.eaFkVdCf4("dr이완용")
    Private Shared ReadOnly dr성만호 As String = HiddenRuntime.eaFkVdCf4("dr성만호")
    Private Shared ReadOnly dr지웅수 As String = HiddenRuntime.eaFkVdCf4("dr지웅수")
    Private Shared ReadOnly dr안기석 As String = HiddenRuntime.eaFkVdCf4("dr안기석")
    Private Shared ReadOnly dr이철 As String = HiddenRuntime.eaFkVdCf4("dr이철")
    Private Shared ReadOnly dr김한습 As String = HiddenRuntime.eaFkVdCf4("dr김한습")
    Private Shared ReadOnly dr김동옥 As String = HiddenRuntime.eaFkVdCf4("dr김동옥")
    Private Shared ReadOnly dr임종현 As String = HiddenRuntime.eaFkVdCf4("dr임종현")
    Private Shared ReadOnly dr국현 As String = HiddenRuntime.eaFkVdCf4("dr국현")
    Private Shared ReadOnly dr이성재 As String = HiddenRuntime.eaFkVdCf4("dr이성재")
    Private Shared ReadOnly dr사무실 As String = HiddenRuntime.eaFkVdCf4("dr사무실")
    Private Shared ReadOnly dr백현 As String = HiddenRuntime.eaFkVdCf4("dr백현")
    Private Shared ReadOnly dr이종찬 As String = HiddenRuntime.eaFkVdCf4("dr이종찬")
    Private Shared ReadOnly dr조도화 As String = HiddenRuntime.eaFkVdCf4("dr조도화")
    Private Shared ReadOnly dr김형식 As String = HiddenRuntime.eaFkVdCf4("dr김형식")
    Private Shared ReadOnly dr이성수 As String = HiddenRuntime.eaFkVdCf4("dr이성수")
    Private Shared ReadOnly dr최현숙 As String = HiddenRuntime.eaFkVdCf4("dr최현숙")
    Private Shared ReadOnly dr박명애 As String = HiddenRuntime.eaFkVdCf4("dr박명애")
    Private Shared ReadOnly dr박영실 As String = HiddenRuntime.eaFkVdCf4("dr박영실")
    Private Shared ReadOnly dr이미숙 As String = HiddenRuntime.eaFkVdCf4("dr이미숙")
    ' The folder part of the settings keys (strCfg파일, strCfg기본).
    Private NotInheritable Class dn
        ''' <summary>
        ''' The nested class has its own shared initialization, so this lookup runs apart from the
        ''' dr fields, no later than the first read of ConfigFileFolder. Its key joins the nested
        ''' class name and the member name, so keys do not always match the bare field name.
        ''' </summary>
        Public Shared ReadOnly ConfigFileFolder As String = HiddenRuntime.eaFkVdCf4("dn.ConfigFileFolder")
    End Class
End Class
