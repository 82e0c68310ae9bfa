Imports System.IO

''' <summary>
''' Reads and writes the values of one INI file ([section] lines and key=value lines), the way the
''' settings classes (clsSetInfo, clsSetInfoDrPrt) keep their options. A missing file, section or
''' key reads as "". Each call reads the file again, so a value written elsewhere is seen at once.
''' </summary>
Public Class clsModIni

    Dim mFileName As String

    Public Sub New(ByVal FileName As String)
        mFileName = FileName
    End Sub

    Private Function ReadLines() As List(Of String)
        If File.Exists(mFileName) Then
            Return New List(Of String)(File.ReadAllLines(mFileName, System.Text.Encoding.Default))
        End If
        Return New List(Of String)
    End Function

    Private Shared Function IsSection(ByVal sLine As String, ByRef sName As String) As Boolean
        Dim t As String = sLine.Trim
        If t.StartsWith("[") AndAlso t.EndsWith("]") Then
            sName = t.Substring(1, t.Length - 2).Trim
            Return True
        End If
        Return False
    End Function

    Public Function ReadString(ByVal Section As String, ByVal Key As String) As String
        Return ReadString(Section, Key, "")
    End Function

    ''' <summary>
    ''' As above, but a missing file, section or key reads as DefaultValue.
    ''' </summary>
    Public Function ReadString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
        Dim sName As String = ""
        Dim inSection As Boolean = False
        For Each sLine As String In ReadLines()
            If IsSection(sLine, sName) Then
                inSection = (String.Compare(sName, Section, True) = 0)
            ElseIf inSection Then
                Dim p As Integer = sLine.IndexOf("="c)
                If p > 0 AndAlso String.Compare(sLine.Substring(0, p).Trim, Key, True) = 0 Then
                    Return sLine.Substring(p + 1).Trim
                End If
            End If
        Next
        Return DefaultValue
    End Function

    ''' <summary>
    ''' Replaces the key's line, or adds the key at the end of its section, or adds the section at
    ''' the end of the file.
    ''' </summary>
    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        Dim lines As List(Of String) = ReadLines()
        Dim sName As String = ""
        Dim inSection As Boolean = False
        Dim lastOfSection As Integer = -1
        Dim sLine As String = Key & "=" & Value
        Dim i As Integer
        For i = 0 To lines.Count - 1
            If IsSection(lines(i), sName) Then
                If inSection Then Exit For
                inSection = (String.Compare(sName, Section, True) = 0)
                If inSection Then lastOfSection = i
            ElseIf inSection Then
                Dim p As Integer = lines(i).IndexOf("="c)
                If p > 0 AndAlso String.Compare(lines(i).Substring(0, p).Trim, Key, True) = 0 Then
                    lines(i) = sLine
                    File.WriteAllLines(mFileName, lines.ToArray, System.Text.Encoding.Default)
                    Exit Sub
                End If
                If lines(i).Trim <> "" Then lastOfSection = i
            End If
        Next
        If lastOfSection >= 0 Then
            lines.Insert(lastOfSection + 1, sLine)
        Else
            lines.Add("[" & Section & "]")
            lines.Add(sLine)
        End If
        File.WriteAllLines(mFileName, lines.ToArray, System.Text.Encoding.Default)
    End Sub

End Class
