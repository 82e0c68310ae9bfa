' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class MainMdi
    ''' <summary>
    ''' Passes n to TextOrGuard with the fixed second argument 14468; the handlers use the Object
    ''' result both as a Boolean guard and as text.
    ''' </summary>
    Private Shared Function DrCode(ByVal n As Integer) As Object
        Return HiddenRuntime.TextOrGuard(n, 14468)
    End Function
    Private NotInheritable Class Licence
        ''' <summary>
        ''' Works like DrCode, but with 102000 as the second argument.
        ''' </summary>
        Public Shared Function sCQ(ByVal n As Integer) As Object
            Return HiddenRuntime.TextOrGuard(n, 102000)
        End Function
    End Class
    ''' <summary>
    ''' Each of these read-only fields is filled once per MainMdi instance, at construction, by
    ''' looking up its own field name.
    ''' </summary>
    Private ReadOnly kp3STX As String = HiddenRuntime.eaFkVdCf4("kp3STX")
    Private ReadOnly kp래빗 As String = HiddenRuntime.eaFkVdCf4("kp래빗")
    Private ReadOnly kp말머리1칸 As String = HiddenRuntime.eaFkVdCf4("kp말머리1칸")
    Private ReadOnly kp문자6 As String = HiddenRuntime.eaFkVdCf4("kp문자6")
    Private ReadOnly kp브레이크 As String = HiddenRuntime.eaFkVdCf4("kp브레이크")
    Private ReadOnly k즐겨찾기아이콘폰트검정색바탕 As String = HiddenRuntime.eaFkVdCf4("k즐겨찾기아이콘폰트검정색바탕")
    Private ReadOnly k즐겨찾기아이콘폰트색상번호 As String = HiddenRuntime.eaFkVdCf4("k즐겨찾기아이콘폰트색상번호")
    Private ReadOnly k즐겨찾기제목검은불투명 As String = HiddenRuntime.eaFkVdCf4("k즐겨찾기제목검은불투명")
    Private ReadOnly k즐겨찾기제목흰불투명 As String = HiddenRuntime.eaFkVdCf4("k즐겨찾기제목흰불투명")
    Private ReadOnly k즐겨찾기폰트크기 As String = HiddenRuntime.eaFkVdCf4("k즐겨찾기폰트크기")
    Private ReadOnly sSEC즐겨찾기 As String = HiddenRuntime.eaFkVdCf4("sSEC즐겨찾기")
    Private ReadOnly sSEC즐겨찾기폰트 As String = HiddenRuntime.eaFkVdCf4("sSEC즐겨찾기폰트")
    Private ReadOnly x즐겨찾기키 As String = HiddenRuntime.eaFkVdCf4("x즐겨찾기키")
    ' The settings keys the screen layout is saved under, picked by number; their names are hidden.
    Private Shared Function a환경설정키(ByVal n As Integer) As String
        ' The lookup key is the prefix joined to n's decimal text. For example, n = 3 gives
        ' "a환경설정키3".
        Return HiddenRuntime.eaFkVdCf4("a환경설정키" & n.ToString())
    End Function
End Class
