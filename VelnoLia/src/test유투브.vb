''' <summary>
''' On load, hides script errors in web, picks an id, and writes s into web's document.
''' </summary>
Public Class test유투브

    Private Sub test유투브_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        web.ScriptErrorsSuppressed = True


        Dim clipText As String = ""

        Dim s As String

        Dim id As String
        ' clipText is always empty here, so the fixed id is always used.
        If clipText.Trim.Length = 0 Then
            id = "3efObqYzctA"
        Else
            id = clipText
        End If


        web.DocumentText = s


    End Sub

End Class
