' Stands in for the runtime behind the program's hidden strings, which no part holds. It decodes nothing
' and returns no hidden text: a text call returns a marker made of its number ("#" and the number), and a
' guard returns False, so the code behind every guard runs as written. What a hidden string stops stays stopped.
Namespace Global.ed6Ijd6V48tSg9p6EG
    Public Class enOkNhWuVuCNOPbMVj
        Public Shared Function eaFkVdCf4(ByVal n As Long) As String
            Return "#" & n
        End Function

        ' A few callers name their text by a key instead of a number; the marker is "#" and the key.
        Public Shared Function eaFkVdCf4(ByVal key As String) As String
            Return "#" & key
        End Function

        Public Shared Function enOkNhWuVuCNOPbMVj_eaFkVdCf4Placeholder(ByVal n As Integer) As String
            Return eaFkVdCf4(n)
        End Function

        Public Shared Function e6EgGHlmH(ByVal n As Integer) As Boolean
            Return False
        End Function

        ' For the names that the program uses both for text and as a guard: the numbers up to lastGuard
        ' are the guard's and give the value its callers go on with, the others are text.
        Friend Shared Function TextOrGuard(ByVal n As Integer, ByVal lastGuard As Integer, ByVal guard As Boolean) As Object
            If n <= lastGuard Then Return guard
            Return eaFkVdCf4(n)
        End Function
    End Class
End Namespace

' The same runtime under the other names that callers use.
Namespace Global.Protection
    Public NotInheritable Class StringDecoder
        Public Shared Function Decode(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function

        Public Shared Function GetString(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function

        Public Shared Function IsBlocked(ByVal n As Integer) As Boolean
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(n)
        End Function

        Public Shared Function Check(ByVal n As Integer) As Boolean
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(n)
        End Function
    End Class

    Public NotInheritable Class StringDecryptor
        Public Shared Function Decrypt(ByVal n As Integer) As String
            Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(n)
        End Function
    End Class
End Namespace

' The same runtime's start-up call, which some constructors make first: there is nothing to start here.
Namespace Global.ecQJwsUZIQTTg1A7F7
    Public NotInheritable Class etcbovkHPmq2sdZ0tM
        Public Shared Sub aywu()
        End Sub
    End Class
End Namespace
