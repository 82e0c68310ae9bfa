Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' uPath is handed to cfg as its target, and uP1 is the string the newly built one is compared
    ''' against.
    ''' </summary>
    Dim uPath As String
    Dim uP1 As String

    ''' <summary>
    ''' Both arguments go unused. The result comes only from the form's bounds and the grid's column
    ''' widths.
    ''' </summary>
    Sub oGC(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs)
        ' Switching back to Normal first makes Height, Width, Top and Left report the restored
        ' bounds rather than maximized ones.
        Me.WindowState = FormWindowState.Normal
        Dim uv As String = ""
        Dim i As Integer
        ' The order is fixed (height, width, top, left, then every fpS column from index 0), and
        ' the comparison with uP1 depends on it.
        uv = uv & drSTR(Me.Height, 4)
        uv = uv & drSTR(Me.Width, 4)
        uv = uv & drSTR(Me.Top, 5)
        uv = uv & drSTR(Me.Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            uv = uv & drSTR(fpS.Columns(i).Width, 3)
        Next
        ' This is a plain string comparison. One differing value calls cfg, and identical strings
        ' skip it.
        If uP1 <> uv Then
            cfg(uPath, uv)
        End If
    End Sub

End Class
