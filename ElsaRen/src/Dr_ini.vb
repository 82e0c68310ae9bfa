' Parses a UTF-8 INI file into one key/value dictionary per section, plus a list that records
' sections in first-seen order. Read, WriteDS and SaveIni all work on this in-memory copy. The
' file is touched only by the constructor and by SaveIni, which rewrites it whole.
Imports System.IO
Imports System.Text

''' <summary>
''' The setup's settings file (DRW.INI): [section] lines followed by key=value lines, read when
''' the object is made, changed in memory by WriteDS and written back by SaveIni.
''' </summary>
Public Class Dr_ini
    Private _FileName As String
    Private sections As New List(Of String)
    Private values As New Dictionary(Of String, Dictionary(Of String, String))

    Public Sub New(ByVal iniFileName As String)
        _FileName = iniFileName
        ' A missing file leaves both collections empty, and SaveIni later creates it.
        If Not File.Exists(_FileName) Then Exit Sub
        Dim section As String = ""
        For Each strline As String In File.ReadAllLines(_FileName, Encoding.UTF8)
            If strline = "" OrElse strline.StartsWith(";") Then Continue For
            If strline.StartsWith("[") AndAlso strline.EndsWith("]") Then
                section = strline.TrimStart("[").TrimEnd("]")
                Section추가(section)
            ElseIf section <> "" Then
                ' Splits at every "=", so "a=b=c" gives three parts and stores key a with an empty
                ' value.
                Dim strs() As String = strline.Split("="c)
                ' For a duplicated key, the first line wins.
                If Not values(section).ContainsKey(strs(0)) Then
                    values(section)(strs(0)) = If(strs.Length = 2, strs(1), "")
                End If
            End If
        Next
    End Sub

    Private Sub Section추가(ByVal section As String)
        ' Also guards the list, so a section never appears twice in the saved file.
        If Not values.ContainsKey(section) Then
            sections.Add(section)
            values(section) = New Dictionary(Of String, String)
        End If
    End Sub

    ''' <summary> A key the file lacks is given defaultValue, which is also kept for SaveIni. </summary>
    Public Function Read(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        ' An unknown section, unlike an unknown key, is not added.
        If Not values.ContainsKey(section) Then Return defaultValue
        If values(section).ContainsKey(key) Then Return values(section)(key)
        WriteDS(section, key, defaultValue)
        Return defaultValue
    End Function

    Public Sub WriteDS(ByVal section As String, ByVal key As String, ByVal value As String)
        Section추가(section)
        values(section)(key) = value
    End Sub

    Public Sub SaveIni()
        Dim sw As New StreamWriter(_FileName, False, Encoding.UTF8)
        For Each section As String In sections
            sw.WriteLine("[" & section & "]")
            Dim strs As New List(Of String)
            For Each kv As KeyValuePair(Of String, String) In values(section)
                ' Keys longer than ten characters stay readable in memory but are not saved.
                If kv.Key.Length <= 10 Then strs.Add(kv.Key & "=" & kv.Value)
            Next
            ' Sorts the whole "key=value" lines as text, so the file's original key order is lost.
            strs.Sort()
            For Each s As String In strs
                sw.WriteLine(s)
            Next
            sw.WriteLine("")
        Next
        sw.Close()
    End Sub
End Class
