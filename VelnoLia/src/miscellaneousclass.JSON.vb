Imports System.Net.Json
''' <summary>
''' JSONString is the state shared by the two sample methods, so the reader only has data once
''' JSON데이터생성방법 has run on the same instance.
''' </summary>
Public Class JSON
    Private JSONString As String

    ''' <summary>
    ''' Builds one object with a string member code, a three-element string array data and a nested
    ''' object subScript holding test1 to test3.
    ''' </summary>
    Public Sub JSON데이터생성방법()
        Dim oJsonCollection As New JsonObjectCollection
        oJsonCollection.Add(New JsonStringValue("code", "911"))

        ' Array elements are added with a Nothing name because array items carry values only, not
        ' keys.
        Dim JSONArray As New JsonArrayCollection("data")
        JSONArray.Add(New JsonStringValue(Nothing, "1.1.1.40"))
        JSONArray.Add(New JsonStringValue(Nothing, "2.2.2.40"))
        JSONArray.Add(New JsonStringValue(Nothing, "3.3.3.40"))


        oJsonCollection.Add(JSONArray)


        Dim SubScripts As New JsonObjectCollection

        SubScripts.Add(New JsonStringValue("test1", "test11"))
        SubScripts.Add(New JsonStringValue("test2", "test22"))
        SubScripts.Add(New JsonStringValue("test3", "test33"))
        ' Wrapping SubScripts in a named collection is what places it under the key subScript in
        ' the parent object.
        Dim obj As JsonObject = New JsonObjectCollection("subScript", SubScripts)
        oJsonCollection.Add(obj)

        JSONString = oJsonCollection.ToString()
    End Sub

    Public Sub JSON실제데이터가져오는방법()
        Dim Array(), Name_, sCode_ As String, nCount As Integer
        Dim objJsonObject As JsonObject
        Dim objJsonTextParser As JsonTextParser
        Dim subjsonobjectcollection As JsonObject
        Dim subArray_value As String

        Dim oSubObject1 As JsonObject
        Dim oSubObject2 As JsonObject


        ' The same text is read twice: through JSONParser for the code and data values, then
        ' through JsonTextParser to walk the members.
        Dim oJsonParser As New JSONParser(JSONString)
        Array = oJsonParser.GetStringArrayValue("data")
        nCount = Array.Length
        sCode_ = oJsonParser.GetStringValue("code")

        objJsonTextParser = New JsonTextParser()

        objJsonObject = objJsonTextParser.Parse(JSONString)

        ' Only the top-level member named subScript is descended into; every other member is
        ' passed over.
        For Each oSubObject1 In objJsonObject
            Name_ = oSubObject1.Name
            subArray_value = String.Empty

            If Name_ = "subScript" Then
                subjsonobjectcollection = oSubObject1

                For Each oSubObject2 In subjsonobjectcollection

                    Name_ = oSubObject2.Name
                    subArray_value = oSubObject2.GetValue

                    If Name_ = "test1" Then
                    ElseIf Name_ = "" Then
                        Continue For
                    ElseIf Name_ = "test2" Then
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works in two passes: it first builds one template of name-placeholder pairs from the
    ''' columns, then copies that template for each row and swaps each placeholder for the cell
    ''' text.
    ''' </summary>
    Public Overloads Shared Function DataTable2JSON(ByVal Dt As DataTable) As String

        ' An empty TableName is replaced on the caller's table itself, because the name becomes
        ' the outer JSON key.
        If Dt.TableName = "" Then
            Dt.TableName = "Table"
        End If


        ' At least one column is needed: with none, ColumnString stays empty and the later
        ' Substring call is given a length of -1 and throws.
        Dim data_pair(Dt.Columns.Count - 1) As String
        Dim ColumnString As String = String.Empty


        For intColumn As Integer = 0 To Dt.Columns.Count - 1
            data_pair(intColumn) = Dt.Columns(intColumn).Caption

            ' For column 1 with caption Age this appends "Age":"Age1", so the placeholder is the
            ' caption followed by the column index.
            ColumnString = ColumnString & """" + data_pair(intColumn) & """" & ":" & """" & data_pair(intColumn) & intColumn.ToString + ""","
        Next

        '마지막 ,는 제거해줍니다.
        ColumnString = ColumnString.Substring(0, ColumnString.Length - 1)

        '각 행마다 ColumnString을 복사해 값으로 바꾼 뒤 ObjectString에 저장합니다.
        Dim returnStringBuilder As New System.Text.StringBuilder
        Dim ObjectString As String
        returnStringBuilder.Append("{""" & Convert.ToString(Dt.TableName) & """:[")
        For intRow As Int32 = 0 To Dt.Rows.Count - 1
            ObjectString = ColumnString
            returnStringBuilder.Append("{")
            For intColumn As Int32 = 0 To Dt.Columns.Count - 1
                ' The search text is the column's caption, then its index, then a closing quote,
                ' for example Age1 followed by a quote. A DBNull cell turns into an empty string.
                ObjectString = ObjectString.Replace(data_pair(intColumn) & intColumn.ToString & """", Dt.Rows(intRow)(intColumn).ToString.Replace("\", "\\").Replace("""", "\""") & """")
            Next
            returnStringBuilder.Append(ObjectString & "},")
        Next

        '3. 마지막에 comma(,)가 붙으므로 제거한다.
        If Dt.Rows.Count > 0 Then
            ' The trailing comma is trimmed only when rows exist, so an empty table yields
            ' {"Table":[]}.
            returnStringBuilder = New System.Text.StringBuilder(returnStringBuilder.ToString().Substring(0, returnStringBuilder.ToString().Length - 1))
        End If
        '4. json 결_문자열 포맷을 완성 시킨다.
        returnStringBuilder.Append("]}")
        Return returnStringBuilder.ToString()

    End Function



End Class
