Imports System.Data.SqlClient

Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The year part of a year table's name: the digits after its letters, so "IL24" gives "24".
    ''' </summary>
    Private Function get년도(ByVal cTABLE As String) As String
        Dim i As Integer = cTABLE.Length
        Do While i > 0 AndAlso Char.IsDigit(cTABLE(i - 1))
            i -= 1
        Loop
        Return cTABLE.Substring(i)
    End Function

    ''' <summary>
    ''' Adds cTABLE, upper-cased, to caSQLY2 when the server database reached by SQLconnStr has a
    ''' table of that name and the list does not hold it yet.
    ''' </summary>
    Private Sub sqly2있는지확인(ByVal cTABLE As String, ByVal caSQLY2 As ArrayList)
        If caSQLY2.Contains(UCase(cTABLE)) Then Exit Sub
        Using conn As New SqlConnection(SQLconnStr)
            conn.Open()
            Dim cmd As SqlCommand = conn.CreateCommand
            cmd.CommandText = "select count(*) from INFORMATION_SCHEMA.TABLES where TABLE_NAME=@name"
            cmd.Parameters.AddWithValue("@name", cTABLE)
            If CInt(cmd.ExecuteScalar()) > 0 Then caSQLY2.Add(UCase(cTABLE))
        End Using
    End Sub
End Class
