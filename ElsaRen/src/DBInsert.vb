Imports System.Data.SqlClient

''' <summary>
''' Gives the INSERT statement for the table that DBCreate1 makes under the same cFILE name: the
''' table name in lower case (the caller replaces it with the real table) and one @column for
''' each parameter that DBParaAddsql.SQLParaAdd declares for that name, in the same order.
''' </summary>
Module DBInsert
    Public Function DBInsert1(ByVal cFILE As String) As String
        Dim cmd As New SqlCommand
        DBParaAddsql.SQLParaAdd(cFILE, cmd)
        Dim cols As New List(Of String)
        For Each p As SqlParameter In cmd.Parameters
            cols.Add(p.ParameterName)
        Next
        If cols.Count = 0 Then Return ""
        Return "INSERT INTO " & cFILE.ToLower & " (" & String.Join(",", cols).Replace("@", "") & ") VALUES (" & String.Join(",", cols) & ")"
    End Function
End Module
