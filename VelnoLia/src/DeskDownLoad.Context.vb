Partial Public Class DeskDownLoad

    ''' <summary>
    ''' Mode of the screen that the handlers test: when set, the editing items (주의ON, 상호VIP,
    ''' 최초등록일, 삭제, 직접입력수정, 자동갱신, 상호강제등록) do nothing and the 최근맥 search and the
    ''' 맥 merge run. Nothing in the program sets it, so the screen runs in its plain mode.
    ''' </summary>
    Private ReadOnly SOO As Boolean = False

    ''' <summary>
    ''' The data library's connection facts (FN.DB.Client: the client name of the database the program
    ''' works on). That library is in no part and no setting holds the name, so it is empty: the
    ''' client-only branches (단성, 동맥) do not apply.
    ''' </summary>
    Private NotInheritable Class FN
        Public NotInheritable Class DB
            Public Shared ReadOnly Property Client() As String
                Get
                    Return ""
                End Get
            End Property
        End Class
    End Class

    ''' <summary>
    ''' gm.IsDebug: True in a debug build.
    ''' </summary>
    Private NotInheritable Class gm
        Public Shared Function IsDebug() As Boolean
#If DEBUG Then
            Return True
#Else
            Return False
#End If
        End Function
    End Class

End Class
