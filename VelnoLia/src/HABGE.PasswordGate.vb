Partial Public Class HABGE
    ''' <summary>
    ''' The permission gate F행추가 asks before adding a row. No part holds the check it stood for, so it
    ''' refuses (True = stop): the gate stays in force rather than being waved through.
    ''' </summary>
    Private NotInheritable Class MainModule
        Private Sub New()
        End Sub
        Public Shared Function Password(ByVal p As String) As Boolean
            Return True
        End Function
    End Class
End Class
