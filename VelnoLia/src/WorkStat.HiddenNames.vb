' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class WorkStat
    ''' <summary>
    ''' Each field holds the text HiddenRuntime.eaFkVdCf4 returns for its key, computed once when
    ''' the class is first used. The class body refers to these shared fields rather than to
    ''' literals.
    ''' </summary>
    Private Shared ReadOnly EMPLOYEENO As String = HiddenRuntime.eaFkVdCf4("EMPLOYEENO")
    Private Shared ReadOnly WORKSTATE As String = HiddenRuntime.eaFkVdCf4("WORKSTATE")
    Private Shared ReadOnly ATTEND As String = HiddenRuntime.eaFkVdCf4("ATTEND")
    Private Shared ReadOnly IN_TIME출근 As String = HiddenRuntime.eaFkVdCf4("IN_TIME출근")
    Private Shared ReadOnly State출입 As String = HiddenRuntime.eaFkVdCf4("State출입")
    Private Shared ReadOnly READDATE As String = HiddenRuntime.eaFkVdCf4("READDATE")
    Private Shared ReadOnly OUTTIME8SIZE As String = HiddenRuntime.eaFkVdCf4("OUTTIME8SIZE")
    Private Shared ReadOnly INTIME8SIZE As String = HiddenRuntime.eaFkVdCf4("INTIME8SIZE")
    Private Shared ReadOnly SDATE As String = HiddenRuntime.eaFkVdCf4("SDATE")
    Private Shared ReadOnly REAL_OUTTIME퇴근 As String = HiddenRuntime.eaFkVdCf4("REAL_OUTTIME퇴근")
    Private Shared ReadOnly REAL_INTIME출근 As String = HiddenRuntime.eaFkVdCf4("REAL_INTIME출근")
    Private Shared ReadOnly OUT_TIME퇴근 As String = HiddenRuntime.eaFkVdCf4("OUT_TIME퇴근")
    Private Shared ReadOnly LeaveTime As String = HiddenRuntime.eaFkVdCf4("LeaveTime")
    Private Shared ReadOnly ClaimStartDay As String = HiddenRuntime.eaFkVdCf4("ClaimStartDay")
    ''' <summary>
    ''' Shadows hides any member named LEAVE that the class inherits.
    ''' </summary>
    Private Shared ReadOnly Shadows LEAVE As String = HiddenRuntime.eaFkVdCf4("LEAVE")
    ''' <summary>
    ''' Groups the three database-related texts under DB so they are read as DB.Insa, DB.WorkState
    ''' and DB.WorkTime. NotInheritable keeps this holder from being used as a base class.
    ''' </summary>
    Private NotInheritable Class DB
        Public Shared ReadOnly Insa As String = HiddenRuntime.eaFkVdCf4("DB.Insa")
        Public Shared ReadOnly WorkState As String = HiddenRuntime.eaFkVdCf4("DB.WorkState")
        Public Shared ReadOnly WorkTime As String = HiddenRuntime.eaFkVdCf4("DB.WorkTime")
    End Class
End Class
