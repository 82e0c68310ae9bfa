Partial Module MainUt
    ''' <summary>
    ''' Left-pads s with the first character of c to n characters; a longer s keeps its last n.
    ''' </summary>
    Private Function padl(ByVal s As String, ByVal n As Integer, ByVal c As String) As String
        If s Is Nothing Then s = ""
        If String.IsNullOrEmpty(c) Then c = " "
        Return Strings.Right(New String(c.Chars(0), n) & s, n)
    End Function
End Module

Partial Module MainUt
    ''' <summary>
    ''' Brings the tables a screen needs up to the given version when it opens. Nothing records
    ''' which tables each screen needs, so no change is made here.
    ''' </summary>
    Public Sub DB업데이트(ByVal c화면 As String, ByVal n버전 As Integer)
    End Sub

    ''' <summary>Whether the classic stock-room (서고) mode runs; nothing turns it on in this build.</summary>
    Public Function x서고classic가동() As Boolean
        Return False
    End Function
End Module
