Partial Public Class Desk통화복사
    ''' <summary>
    ''' The signed-in user, whose extension 통화상태읽기 looks up by dr사번: the login ID (config.xID).
    ''' </summary>
    Private NotInheritable Class ConditionClass
        Public Shared ReadOnly Property drUserNum As String
            Get
                Return config.xID
            End Get
        End Property
    End Class
End Class
