Imports System.Net.Json

''' <summary>
''' Parses the JSON text once in the constructor, then answers lookups against that one
''' collection; Remove changes it, so later lookups of that name find nothing.
''' </summary>
Public Class JSONParser
    Private parser As JsonTextParser
    Private objJson As JsonObjectCollection

    Public Sub New(ByVal strData As String)
        parser = New JsonTextParser
        objJson = parser.Parse(strData)
    End Sub

    Public Function GetStringValue(ByVal name As String) As String
        Try
            ' A missing name or a value that is not a string makes this throw, and the Catch
            ' turns that into Nothing.
            Return DirectCast(objJson(name).GetValue, String)
        Catch
            Return Nothing
        End Try
    End Function

    Public Function GetStringArrayValue(ByVal name As String) As String()
        Try
            Dim objArr As JsonArrayCollection = objJson(name)
            ' An empty array gives an upper bound of -1, which makes a zero-length array.
            Dim prizeList(objArr.Count - 1) As String
            Dim i As Integer

            For i = 0 To objArr.Count - 1
                ' One non-string element makes the whole call return Nothing.
                prizeList(i) = CType(objArr(i), JsonStringValue).Value
            Next

            ' An empty list also returns Nothing, just like a missing entry.
            If prizeList.Length = 0 Then
                Return Nothing
            Else
                Return prizeList
            End If
        Catch
            Return Nothing
        End Try
    End Function

    Public Sub Remove(ByVal name As String)
        Try
            ' Any error in the lookup or removal is ignored.
            Dim item As JsonObject = objJson(name)
            objJson.Remove(item)
        Catch
        End Try
    End Sub
End Class
