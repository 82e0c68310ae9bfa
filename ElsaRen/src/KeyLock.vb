Imports System.Text
Imports System.Runtime.InteropServices
Public Class KeyLock

    Public Shared Version As String = "0.5.0.0"

    ''' <summary>
    ''' Reads line nLine of key nID into cString through the native read_sio, and the builder's
    ''' capacity limits how much text can come back.
    ''' </summary>
    Public Shared Function NRead_sio(ByVal nID As Integer, ByVal nLine As Integer, ByVal cString As StringBuilder) As Boolean
        Call CheckValid()
        Return read_sio(nID, nLine, cString)
    End Function

    Public Shared Function NWrite_sio(ByVal nID As Integer, ByVal nLine As Integer, ByVal cString As String) As Boolean
        Call CheckValid()
        Dim Sb As New StringBuilder(cString)
        ' Text shorter than 8 characters is padded with nulls: the loop runs from the current
        ' length to 8 inclusive, so "ABC" gets six nulls and becomes 9 characters, while longer
        ' text is passed on unchanged.
        If Sb.Length < 8 Then
            For i As Integer = Sb.Length To 8
                Sb.Append(vbNullChar)
            Next
        End If
        Return write_sio(nID, nLine, Sb)
    End Function

    Private Shared Sub CheckValid()

    End Sub

    ''' <summary>
    ''' Decodes the bytes with the system default ANSI code page and keeps only the text before the
    ''' first null, so bytes for "AB", 0, "C" give "AB"; with no null the whole text is returned.
    ''' </summary>
    Public Shared Function GetString(ByVal bytes As Byte()) As String
        Dim result As String = ""

        Dim chars(bytes.Length) As Char
        chars = System.Text.Encoding.Default.GetChars(bytes)

        Dim maxlength As Integer = chars.Length
        For i As Integer = 0 To chars.Length - 1
            If chars(i).Equals(vbNullChar) Then
                maxlength = i
                Exit For
            End If
        Next
        result = New String(chars, 0, maxlength)

        Return result
    End Function

    <DllImport("Interop.DZSFCTXlib.dll", EntryPoint:="read_sio")> _
    Public Shared Function read_sio(ByVal nID As Integer, ByVal nLine As Integer, ByVal cString As System.Text.StringBuilder) As Boolean
    End Function
    <DllImport("Interop.DZSFCTXlib.dll", EntryPoint:="write_sio")> _
    Public Shared Function write_sio(ByVal nID As Integer, ByVal nLine As Integer, ByVal cString As System.Text.StringBuilder) As Boolean
    End Function

End Class
