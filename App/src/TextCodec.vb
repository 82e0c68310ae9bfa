Imports System.Text

''' <summary>
''' Two shared string transforms: one maps every character to 255 minus its low byte, the other
''' decodes Base64 into bytes read as UTF-16 little-endian text.
''' </summary>
Friend Class TextCodec
    Shared stateFlag As Boolean

    Shared firstFlag As Boolean = False

    Shared secondFlag As Boolean = False

    Shared thirdFlag As Boolean = False

    Friend Shared Sub ApplyFlag(ByVal value As Boolean)
    End Sub

    Friend Shared Function InvertCharacters(ByVal input As String) As String
        Dim result As String = "",
            index As Integer,
            output As String
        For index = 0 To input.Length - 1
            ' Only the low byte is kept, so 'A' (65) and U+0141 both become ChrW(190), and
            ' applying this twice restores only characters below 256.
            result = result & ChrW(255 - (AscW(input(index)) And &HFF))
        Next
        output = result
        Return output
    End Function

    Friend Shared Function DecodeBase64Unicode(ByVal input As String) As String
        ' Malformed Base64 input throws a FormatException here.
        Dim bytes() As Byte = Convert.FromBase64String(input)
        Dim text As String = Encoding.Unicode.GetString(bytes, 0, bytes.Length)
        Return text
    End Function

    Friend Shared Function ReturnZero() As Integer
        Return 0
    End Function

    Friend Shared Function GetNullObject() As Object
        Return Nothing
    End Function

    Friend Shared Sub DoNothing()
    End Sub
End Class
