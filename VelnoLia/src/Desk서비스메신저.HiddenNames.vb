' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class Desk서비스메신저
    ''' <summary>
    ''' 교체 and Q pass n unchanged to eaFkVdCf4, so both return the same string for the same n.
    ''' </summary>
    Private Shared Function 교체(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    Private Shared Function Q(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    ''' <summary>
    ''' RS and 유효사용자 both return e6EgGHlmH's Boolean for n.
    ''' </summary>
    Private Shared Function RS(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    Private Shared Function 유효사용자(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ''' <summary>
    ''' m offers the same two lookups again: T for the string and Q for the Boolean.
    ''' </summary>
    Private NotInheritable Class m
        Public Shared Function T(ByVal n As Integer) As String
            Return HiddenRuntime.eaFkVdCf4(n)
        End Function
        Public Shared Function Q(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    ''' <summary>
    ''' Set once, when the class is first used, from a text argument; Host시리얼 prefixes the
    ''' supportindb table name in F입력내용세팅.
    ''' </summary>
    Private Shared ReadOnly hrn As String = HiddenRuntime.eaFkVdCf4("hrn")
    Private Shared ReadOnly Host시리얼 As String = HiddenRuntime.eaFkVdCf4("Host시리얼")
End Class
