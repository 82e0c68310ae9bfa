' Stand-in for the JSON library System.Net.Json (outside code): text is read and written by Newtonsoft.Json.
Imports System.Collections
Imports System.Collections.Generic
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace System.Net.Json

    ''' <summary>A named JSON value; a collection enumerates its members, a plain value nothing.</summary>
    Public MustInherit Class JsonObject
        Implements IEnumerable(Of JsonObject)

        Public Property Name As String

        Public MustOverride Function GetValue() As Object

        Friend MustOverride Function ToToken() As JToken

        Public Overridable Function GetEnumerator() As IEnumerator(Of JsonObject) Implements IEnumerable(Of JsonObject).GetEnumerator
            Return Enumerable.Empty(Of JsonObject)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>The value as JSON text; inside a collection the name is written by the collection.</summary>
        Public Overrides Function ToString() As String
            Return ToToken().ToString(Formatting.None)
        End Function

        Friend Shared Function FromToken(ByVal name As String, ByVal t As JToken) As JsonObject
            Select Case t.Type
                Case JTokenType.Object
                    Dim c As New JsonObjectCollection(name)
                    For Each p As JProperty In CType(t, JObject).Properties()
                        c.Add(FromToken(p.Name, p.Value))
                    Next
                    Return c
                Case JTokenType.Array
                    Dim a As New JsonArrayCollection(name)
                    For Each item As JToken In CType(t, JArray)
                        a.Add(FromToken(Nothing, item))
                    Next
                    Return a
                Case JTokenType.Integer, JTokenType.Float
                    Return New JsonNumericValue(name, CType(t, JValue).ToObject(Of Double)())
                Case JTokenType.Boolean
                    Return New JsonBooleanValue(name, CType(t, JValue).ToObject(Of Boolean)())
                Case JTokenType.Null, JTokenType.Undefined
                    Return New JsonNullValue(name)
                Case Else
                    Return New JsonStringValue(name, CType(t, JValue).ToString(Globalization.CultureInfo.InvariantCulture))
            End Select
        End Function
    End Class

    Public Class JsonStringValue
        Inherits JsonObject

        Public Property Value As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub

        Public Overrides Function GetValue() As Object
            Return Value
        End Function

        Friend Overrides Function ToToken() As JToken
            Return New JValue(Value)
        End Function
    End Class

    Public Class JsonNumericValue
        Inherits JsonObject

        Public Property Value As Double

        Public Sub New(ByVal name As String, ByVal value As Double)
            Me.Name = name
            Me.Value = value
        End Sub

        Public Overrides Function GetValue() As Object
            Return Value
        End Function

        Friend Overrides Function ToToken() As JToken
            If Value = Math.Truncate(Value) AndAlso Math.Abs(Value) < 1.0E+15 Then Return New JValue(CLng(Value))
            Return New JValue(Value)
        End Function
    End Class

    Public Class JsonBooleanValue
        Inherits JsonObject

        Public Property Value As Boolean

        Public Sub New(ByVal name As String, ByVal value As Boolean)
            Me.Name = name
            Me.Value = value
        End Sub

        Public Overrides Function GetValue() As Object
            Return Value
        End Function

        Friend Overrides Function ToToken() As JToken
            Return New JValue(Value)
        End Function
    End Class

    Public Class JsonNullValue
        Inherits JsonObject

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Overrides Function GetValue() As Object
            Return Nothing
        End Function

        Friend Overrides Function ToToken() As JToken
            Return JValue.CreateNull()
        End Function
    End Class

    ''' <summary>Members in the order they were added.</summary>
    Public MustInherit Class JsonCollection
        Inherits JsonObject

        Protected ReadOnly Items As New List(Of JsonObject)

        Protected Sub New(ByVal name As String, ByVal members As IEnumerable(Of JsonObject))
            Me.Name = name
            If members IsNot Nothing Then Items.AddRange(members)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As JsonObject
            Get
                Return Items(index)
            End Get
        End Property

        Public Sub Add(ByVal item As JsonObject)
            Items.Add(item)
        End Sub

        Public Function Remove(ByVal item As JsonObject) As Boolean
            Return Items.Remove(item)
        End Function

        Public Overrides Function GetValue() As Object
            Return Items
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator(Of JsonObject)
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class JsonObjectCollection
        Inherits JsonCollection

        Public Sub New()
            MyBase.New(Nothing, Nothing)
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name, Nothing)
        End Sub

        Public Sub New(ByVal members As IEnumerable(Of JsonObject))
            MyBase.New(Nothing, members)
        End Sub

        Public Sub New(ByVal name As String, ByVal members As IEnumerable(Of JsonObject))
            MyBase.New(name, members)
        End Sub

        ''' <summary>The member of that name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As JsonObject
            Get
                Return Items.FirstOrDefault(Function(o) o.Name = name)
            End Get
        End Property

        Friend Overrides Function ToToken() As JToken
            Dim o As New JObject
            For Each m As JsonObject In Items
                o(If(m.Name, "")) = m.ToToken()
            Next
            Return o
        End Function
    End Class

    Public Class JsonArrayCollection
        Inherits JsonCollection

        Public Sub New()
            MyBase.New(Nothing, Nothing)
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name, Nothing)
        End Sub

        Public Sub New(ByVal members As IEnumerable(Of JsonObject))
            MyBase.New(Nothing, members)
        End Sub

        Public Sub New(ByVal name As String, ByVal members As IEnumerable(Of JsonObject))
            MyBase.New(name, members)
        End Sub

        Friend Overrides Function ToToken() As JToken
            Return New JArray(Items.Select(Function(m) m.ToToken()))
        End Function
    End Class

    Public Class JsonTextParser

        ''' <summary>Reads one JSON value; malformed text throws.</summary>
        Public Function Parse(ByVal text As String) As JsonObject
            Using reader As New JsonTextReader(New IO.StringReader(text))
                reader.DateParseHandling = DateParseHandling.None
                reader.FloatParseHandling = FloatParseHandling.Double
                Dim t As JToken = JToken.ReadFrom(reader)
                If reader.Read() Then Throw New FormatException("Text after the end of the JSON value.")
                Return JsonObject.FromToken(Nothing, t)
            End Using
        End Function
    End Class

End Namespace
