' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class BriveLix
    ''' <summary>
    ''' Each member passes its argument or a fixed key to HiddenRuntime and returns the result
    ''' unchanged: the three Boolean functions call e6EgGHlmH, while SQLTEXT and both fields call
    ''' eaFkVdCf4.
    ''' </summary>
    Private Shared Function 등통(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function 암호사용(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private NotInheritable Class 프로그램정보
        Public Shared Function 권한부여(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
        Public Shared Function SQLTEXT(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
    End Class
    ''' <summary>
    ''' The value is read once per instance, as the form is constructed, rather than on each use.
    ''' </summary>
    Private ReadOnly HAL_CENTER As String = HiddenRuntime.eaFkVdCf4("HAL_CENTER")
    Private NotInheritable Class GridFont
        ''' <summary>
        ''' Being Shared and ReadOnly, it is fetched once per application domain and shared by all
        ''' callers.
        ''' </summary>
        Public Shared ReadOnly D As String = HiddenRuntime.eaFkVdCf4("GridFont.D")
    End Class
End Class
