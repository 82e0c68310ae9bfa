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
